' Opens a lookup for a cell of the quotation detail grid and writes the chosen products, or the
' chosen unit, back into that grid. For the item code and product columns it builds a filter
' string and calls a clsGblSearch multi-select help. Products come from this customer's earlier
' quotations when CBFromQuotation is checked, and otherwise from the product list, with rate and
' UOM rows fetched through Get_Quotation_Rate_UOM. Each product fills one grid row, with CellTags
' holding ids and rates beside the shown text. Tax ledger names come from an XML file that is read
' on every call.
Imports ADODB
Namespace ELMEVEX
Partial Public Class FormQuotation
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs the help for column lngActCol and returns nothing; all results are written into
    ''' GridDetails. lngActRow is the row whose text seeds the search and where a chosen unit is
    ''' written. UOM is compared with "F1" and "F2" in the unit and duty ledger branches. KeyType is
    ''' not read in this body. A column not matched by any Case does nothing beyond reading the XML
    ''' file.
    ''' </summary>
    Private Sub GridHelp(ByVal lngActCol As Long, ByVal lngActRow As Long, ByVal UOM As String, Optional ByVal KeyType As String = "E")
        ' ProductCond collects condition text that the search methods receive, always as " and
        ' ..." fragments. ProductExc collects the product ids to leave out, as a comma list.
        Dim ProductCond As String = ""
        Dim ProductExc As String = ""
        Dim FilterStr As String
        Dim i As Integer
        Dim strFilter As String
        Dim lngIndex As Long
        Dim strid As String = ""
        Dim strProductCode As String = ""
        ' Holds the product id the active row had before a replace in the product branch, so
        ' refilled cells can tell a new product from the same one picked again.
        Dim strOldProductcode As String = ""
        Dim InputDataSet As New DataSet()
        ' The tax ledger file sits in the application's startup folder and supplies the ledger
        ' name and id for each GST percentage.
        Dim XmlFileName As String = Application.StartupPath & "\Taxledgetdetails.Xml"
        Dim UOMdataset As DataSet

        ' ReadXml throws when the file is missing. Because it runs before the Select Case, every
        ' branch, including the unit and duty ledger ones, needs the file present. With no schema,
        ' ReadXml infers every column as a string, so the later TaxPer filters compare text rather
        ' than numbers.
        InputDataSet.ReadXml(XmlFileName)

        With GridDetails
            Select Case lngActCol
                Case COLItemCode
                    ' A customer has to be chosen before any product search. A zero or blank tag
                    ' on the customer code box shows the standard message, puts focus on the
                    ' customer name box, and opens no search.
                    If Val(TextBoxCustomerCode.Tag) = 0 Then
                        MessageBox.Show(Global_SelectCustomer_Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        TextBoxCustomerName.Focus()
                    Else
                        ' With DupProd "N", products already on the grid are left out of the
                        ' search. The loop reads the COLProduct tag of every row, skips rows whose
                        ' tag is 0 (empty rows), and collects the rest. For example, tags 12, 0
                        ' and 45 give "12,45,".
                        If DupProd = "N" Then
                            For lngIndex = 1 To .MaxRows
                                .Row = lngIndex
                                .Col = COLProduct
                                If Val(.CellTag) <> 0 Then
                                    ProductExc = ProductExc & Val(.CellTag) & ","
                                End If
                            Next
                            ' Only when at least one id was collected is the trailing comma cut
                            ' off and a NOT IN clause added. For example, "12,45," becomes " And
                            ' V.Product_Details_Id Not in (12,45)". An empty grid adds no clause,
                            ' so the search is unrestricted.
                            If Len(Trim(ProductExc)) > 0 Then
                                ProductExc = Microsoft.VisualBasic.Left(ProductExc, ProductExc.Length - 1)
                                ProductCond = ProductCond & " And V.Product_Details_Id Not in (" & ProductExc & ")"
                            End If
                        Else
                            ' For any other DupProd value no ids are excluded, so the same product
                            ' can be placed on several rows. Only the active filter is added.
                            ProductCond = ProductCond & "and V.Active = 'Y'"
                        End If
                        Dim pobjclsGblSearch As New clsGblSearch
                        Dim strMultiData As clsGblSearch.ELMEVEX_ProductDetailsTypeMutli
                        ' The row is set to lngActRow so that the .Text read for the search seed
                        ' comes from the row the user is on.
                        .Row = lngActRow

                        ' Quotation search: the filter limits the rows on the QH alias to this
                        ' customer, the selected state, the quotation type chosen by RbtExport,
                        ' and the logged-in company and branch.
                        If CBFromQuotation.Checked Then
                            'to get quotation details
                            ProductCond = ProductCond & " and QH.Customer_Id=" & Val(TextBoxCustomerCode.Tag)
                            ProductCond = ProductCond & " and QH.StateId=" & Val(CmbState.SelectedValue)
                            If RbtExport.Checked Then
                                ProductCond = ProductCond & " and QH.QuoType='Export'"
                            Else
                                ProductCond = ProductCond & " and QH.QuoType='Local'"
                            End If
                            ' When gblUserDet.Auth_User is "N", the user sees only quotations they
                            ' created. Any other value shows everyone's quotations within the
                            ' company and branch.
                            If gblUserDet.Auth_User = "N" Then
                                ProductCond = ProductCond & " and QH.Created_by=" & Val(gblUserId)
                            End If
                            ProductCond = ProductCond & " and QH.Company_Id=" & Val(gblCompId)
                            ProductCond = ProductCond & " and QH.Branch_Id=" & Val(gblBranchId)
                            ProductCond = ProductCond & " and QH.Customer_Id=" & Val(TextBoxCustomerCode.Tag)

                            ' Passes the trimmed cell text as the starting search text, the built
                            ' condition, and the column name as a string. The returned structure
                            ' holds parallel arrays, one entry per product picked.
                            strMultiData = pobjclsGblSearch.ELMEVEX_GetProductFromQuotationMultihelp(Trim(.Text), ProductCond, "COLProduct")

                            ' TextBoxRefNo is filled only when the picks come from exactly one
                            ' quotation. Picks spread over several quotations leave the box as it
                            ' was.
                            If strMultiData.Ret Then
                                If strMultiData.Quotationno.Length = 1 Then
                                    TextBoxRefNo.Text = strMultiData.RefNo(0)
                                End If
                            End If
                        Else
                            ' only from product details
                            .Col = COLItemCode
                            If Val(.CellTag) = 0 Then
                                'to open only if the cell is not double clicked from quotation enquiry
                                strMultiData = pobjclsGblSearch.ELMEVEX_ProductDetailsMutliHelp(Trim(.Text), ProductCond, "COLItemCode")
                            End If
                        End If

                        ' Ret is True only when the user confirmed a selection. Every array below
                        ' is indexed by the same i, from 0 to the count of Product_Details_Id
                        ' minus 1.
                        If strMultiData.Ret = True Then
                            ' The grid grows by as many rows as were picked, and the writing
                            ' starts at the active row. For example, MaxRows 10, active row 4 and
                            ' 2 picks give MaxRows 12, with rows 4 and 5 written.
                            .MaxRows = .MaxRows + strMultiData.Product_Details_Id.Length
                            lngIndex = .ActiveRow
                            strid = ""

                            ' Joins the picked ids with a leading comma and then drops the first
                            ' character. For example, "7" and "9" give ",7,9", which becomes
                            ' "7,9", the list that Get_Quotation_Rate_UOM receives.
                            For Each StrVal As String In strMultiData.Product_Details_Id
                                strid = strid & "," & StrVal
                            Next
                            strid = Mid(strid, 2)

                            ' Uomid starts as an empty DataSet. When it is not replaced below, its
                            ' table count is 0 and the per-product lookup further down is skipped.
                            Dim Uomid As DataSet = New DataSet()

                            'to get unit price and uom details of product if it is not from quotation i.e., from master
                            If (CBFromQuotation.Checked) = False Then
                                ' One call fetches rate and UOM rows for all picked ids at once.
                                ' Each product's row is then found by filtering this result,
                                ' rather than by one call per product.
                                Uomid = Get_Quotation_Rate_UOM(strid)
                            End If

                            ' lngIndex walks down the grid from the active row, one row per picked
                            ' product, so the picks land in consecutive rows.
                            For i = 0 To strMultiData.Product_Details_Id.Length - 1
                                .Row = lngIndex
                                ' A 1 in COLSel marks the row as selected.
                                .Col = COLSel
                                .Text = 1

                                ' When QuotationQtyNeeded is "Y", quantity and other description
                                ' are left blank for the user to type. Otherwise they are copied
                                ' from the search result.
                                If (QuotationQtyNeeded = "Y") Then
                                    .Col = COLQUANTITY
                                    .Text = ""

                                    .Col = COLOtherDesc
                                    .Text = ""
                                Else
                                    .Col = COLQUANTITY
                                    .Text = Val(strMultiData.Quantity(i).ToString)
                                    .Col = COLOtherDesc
                                    .Text = Trim(strMultiData.OtherDesc(i).ToString)
                                End If


                                .Col = COLItemCode
                                ' ProductCodeRequired "Y" shows the product details code in the
                                ' item code cell; otherwise the item code is shown. The tag always
                                ' holds the product id.
                                If (ProductCodeRequired = "Y") Then
                                    .Text = Trim(strMultiData.Product_Details_Code(i).ToString)
                                Else
                                    .Text = Trim(strMultiData.ItemCode(i).ToString)
                                End If
                                .CellTag = Val(strMultiData.Product_Details_Id(i).ToString)

                                .Col = COLProduct
                                .Text = Trim(strMultiData.Product_Details_Description(i).ToString)
                                ' The same product id goes into both the item code and product
                                ' tags. The DupProd scans and the product branch's
                                ' append-or-replace test read the COLProduct tag.
                                .CellTag = Val(strMultiData.Product_Details_Id(i).ToString)

                                .Col = COLBRAND
                                ' The brand column shows brand and category joined by a slash, as
                                ' "Brand/Category".
                                .Text = Trim(strMultiData.Brand(i).ToString) & "/" & Trim(strMultiData.Category_Description(i).ToString)

                                .Col = COLHSNCode
                                .Text = Trim(strMultiData.P_HSNCode(i).ToString)

                                ' The tag of the HSN cell is used to hold ConQty, the conversion
                                ' quantity that later serves as a divisor and multiplier for
                                ' rates.
                                .CellTag = Val(strMultiData.ConQty(i).ToString)

                                .Col = COLMRP
                                .Text = Format(Val(strMultiData.mRP_Rate(i).ToString), "#0.00") 'mrp rate

                                ' With UomHelpReq "Y", the unit text is left blank for the user to
                                ' pick and the tag holds Snd_UOM. Otherwise the product's own UOM
                                ' description and id are shown.
                                If (UomHelpReq = "Y") Then
                                    .Col = COLUnit
                                    .Text = ""
                                    .CellTag = Val(strMultiData.Snd_UOM(i).ToString)
                                Else
                                    .Col = COLUnit
                                    .Text = Trim(strMultiData.UOM_Description(i).ToString)
                                    .CellTag = Val(strMultiData.UOM_Id(i).ToString)
                                End If

                                .Col = COLRate
                                ' The Sales_Rate is shown with three decimals when
                                ' ThreedigitsReqinSales is "Y", for example 12.5 becomes 12.500.
                                ' Otherwise it is shown with two decimals (12.50), and only in
                                ' that case is the cell switched to a number cell.
                                If (ThreedigitsReqinSales = "Y") Then
                                    .Text = Format(Val(strMultiData.Sales_Rate(i).ToString), "#0.000")
                                Else
                                    .Text = Format(Val(strMultiData.Sales_Rate(i).ToString), "#0.00")
                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                End If

                                'from quotation
                                If CBFromQuotation.Checked Then
                                    ' For quotation picks, the Sales_Rate just written is replaced
                                    ' with the rate quoted earlier, using the same decimal rule.
                                    .Col = COLRate
                                    If (ThreedigitsReqinSales = "Y") Then
                                        .Text = Format(Val(strMultiData.Quotation_Rate(i).ToString), "#0.000")
                                    Else
                                        .Text = Format(Val(strMultiData.Quotation_Rate(i).ToString), "#0.00")
                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                    End If

                                    ' The COLDisPer tag holds the quotation rate unless quantities
                                    ' are to be typed, in which case it is 0.
                                    If (QuotationQtyNeeded = "Y") Then
                                        .Col = COLDisPer
                                        .Text = ""
                                        .CellTag = 0
                                    Else
                                        .Col = COLDisPer
                                        .Text = Val(strMultiData.DisPer(i).ToString)
                                        .CellTag = Val(strMultiData.Quotation_Rate(i).ToString)
                                    End If

                                    .Col = COLDutyLedger
                                    .Text = Trim(strMultiData.DutyLedger(i).ToString)
                                    ' The COLDutyLedger tag holds the quotation rate divided by
                                    ' ConQty, to two decimals. For example, a rate of 120 with
                                    ' ConQty 12 gives "10.00".
                                    .CellTag = Format(Val(strMultiData.Quotation_Rate(i).ToString) / Val(strMultiData.ConQty(i).ToString), "#0.00")

                                    If (QuotationQtyNeeded = "Y") Then
                                        .Col = COLDutyPer
                                        .Text = ""
                                        .CellTag = 0
                                    Else
                                        .Col = COLDutyPer
                                        .Text = Val(strMultiData.DutyPer(i).ToString)
                                        ' The COLDutyPer tag holds the excise id from the
                                        ' quotation.
                                        .CellTag = Trim(strMultiData.ExciseId(i).ToString)
                                    End If

                                    .Col = COLDisAmt
                                    ' The COLDisAmt tag holds Snd_UOM for quotation rows.
                                    .CellTag = Val(strMultiData.Snd_UOM(i).ToString)
                                Else

                                    'for setting disper and dutyper for products other than selected from quotation
                                    Dim blnFoundQuot As Boolean = False
                                    ' Three guards are needed because Uomid may be empty: it has
                                    ' no table when the lookup was skipped, and no rows when
                                    ' nothing matched.
                                    If Not Uomid Is Nothing Then
                                        If Uomid.Tables.Count > 0 Then
                                            If Uomid.Tables(0).Rows.Count > 0 Then
                                                Dim strid1 As String = Val(strMultiData.Product_Details_Id(i).ToString())
                                                Dim filterRows() As DataRow

                                                ' Finds this product's rate row in the batch result.
                                                ' strid1 is the numeric id turned back to text, for
                                                ' example "7".
                                                filterRows = Uomid.Tables(0).Select("Product_Details_Id='" & strid1 & "'")

                                                ' A nonzero Length counts as True. When no row
                                                ' matches, the cells keep the Sales_Rate values
                                                ' written above and none of the tags below are set.
                                                If filterRows.Length Then
                                                    .Col = COLRate
                                                    If (ThreedigitsReqinSales = "Y") Then
                                                        .Text = Format(Val(filterRows(0).Item("Rate")), "#0.000")
                                                    Else
                                                        .Text = Format(Val(filterRows(0).Item("Rate")), "#0.00")
                                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                    End If

                                                    ' The MRP from the rate row replaces the one taken
                                                    ' from the search result.
                                                    .Col = COLMRP
                                                    .Text = Format(Val(filterRows(0).Item("MRP_Rate")), "#0.00") 'mrp rate

                                                    ' Same quantity rule as above, but here duty,
                                                    ' discount and other description also come from the
                                                    ' rate row when quantities are not typed.
                                                    If (QuotationQtyNeeded = "Y") Then
                                                        .Col = COLQUANTITY
                                                        .Text = ""

                                                        .Col = COLDutyPer
                                                        .Text = ""
                                                        .CellTag = 0

                                                        .Col = COLDISPer
                                                        .Text = ""
                                                        .CellTag = 0

                                                        .Col = COLOtherDesc
                                                        .Text = ""
                                                    Else
                                                        .Col = COLQUANTITY
                                                        .Text = Val(filterRows(0).Item("Quantity"))

                                                        .Col = COLDutyPer
                                                        .Text = Val(filterRows(0).Item("ExcisePer"))
                                                        ' The excise id goes into both the COLDutyPer and
                                                        ' COLDutyLedger tags. The COLDutyPer tag is
                                                        ' overwritten by a rate a few steps below, so after
                                                        ' this block the id is kept only in the
                                                        ' COLDutyLedger tag.
                                                        .CellTag = Val(filterRows(0).Item("ExciseId"))

                                                        .Col = COLDutyLedger
                                                        .CellTag = Val(filterRows(0).Item("ExciseId"))

                                                        .Col = COLDISPer
                                                        .Text = Val(filterRows(0).Item("DisPer"))

                                                        .Col = COLOtherDesc
                                                        .Text = Trim(filterRows(0).Item("OtherDesc"))
                                                    End If

                                                    ' The current column is still COLOtherDesc, because
                                                    ' both branches above end on it. The primary UOM id
                                                    ' is therefore parked in that cell's tag and read
                                                    ' straight back as a number.
                                                    .CellTag = Val(filterRows(0).Item("PriUOM_Id"))
                                                    Dim ValuePriUom As Double = Val(.CellTag)

                                                    .Col = COLDisAmt
                                                    ' The COLDisAmt tag receives the row's Uom_Id, which
                                                    ' is then compared with the primary UOM id.
                                                    .CellTag = Val(filterRows(0).Item("Uom_Id"))
                                                    Dim UomIdRow As Double = Val(.CellTag)
                                                    'If uom_id and Pri_uom_id is same then it should display the current uom and rate 
                                                    If ValuePriUom = UomIdRow Then
                                                        .Col = COLDutyPer
                                                        .CellTag = Format(Val(filterRows(0).Item("Rate")) * Val(filterRows(0).Item("ConQty")), "#0.00")
                                                        .Col = COLDisPer
                                                        .CellTag = Val(filterRows(0).Item("Rate"))
                                                    Else
                                                        .Col = COLDutyPer
                                                        .CellTag = Format(Val(filterRows(0).Item("Rate")), "#0.00")
                                                        .Col = COLDisPer
                                                        .CellTag = Val(filterRows(0).Item("Rate")) / Val(filterRows(0).Item("ConQty"))
                                                    End If

                                                End If
                                            Else
                                                ' When the rate lookup returned a table with no
                                                ' rows, the row falls back to Sales_Rate. The
                                                ' COLDisPer tag holds it as is, and the COLDutyPer
                                                ' tag holds it per ConQty; for example, 60 with
                                                ' ConQty 12 gives "5.00".
                                                .Col = COLDisPer
                                                .CellTag = Val(strMultiData.Sales_Rate(i).ToString)

                                                .Col = COLDutyPer
                                                .CellTag = Format(Val(strMultiData.Sales_Rate(i).ToString) / Val(strMultiData.ConQty(i).ToString), "#0.00")

                                                .Col = COLRate
                                                If (ThreedigitsReqinSales = "Y") Then
                                                    .Text = Format(Val(strMultiData.Sales_Rate(i).ToString), "#0.000")
                                                Else
                                                    .Text = Format(Val(strMultiData.Sales_Rate(i).ToString), "#0.00")
                                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                End If
                                                ' In this fallback, the COLRate and COLDisAmt tags
                                                ' both hold the product's UOM_Id.
                                                .CellTag = Val(strMultiData.UOM_Id(i).ToString)
                                                .Col = COLDisAmt
                                                .CellTag = Val(strMultiData.UOM_Id(i).ToString)
                                            End If
                                        End If
                                    End If
                                End If

                                'to dispay uom id in amount for calculating the amount
                                .Col = COLAMOUNT
                                ' The unit branch reads this COLAMOUNT tag back from lngActRow.
                                .CellTag = Val(strMultiData.Snd_UOM(i).ToString)

                                .Col = ColProductSalesRate
                                ' The raw Sales_Rate is kept here unformatted, even when the rate
                                ' cell shows a quotation or rate-row price.
                                .Text = Val(strMultiData.Sales_Rate(i).ToString)

                                .Col = COLGSTPer
                                ' The GST percentage is formatted with Gen_Roundoff_Format, made
                                ' static text so it cannot be edited, and aligned with TypeHAlign
                                ' 1.
                                .Text = Format(Val(strMultiData.Tax_Percentage(i).ToString), Gen_Roundoff_Format)
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = 1

                                ' To Assign Tax details from Tax ledger
                                .Col = COLCGSTPer
                                .Text = Format(Val(strMultiData.CGSTPer(i).ToString), Gen_Roundoff_Format)
                                ' Format returns text, and assigning it to a Single converts it
                                ' back with the current culture. That Single is what goes into the
                                ' ledger filter below.
                                Dim singlecgstPer As Single = Format(Val(strMultiData.CGSTPer(i).ToString), Gen_Roundoff_Format)
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText

                                ' A zero CGST rate skips the ledger lookup and leaves the
                                ' description cell as it was.
                                If Val(.Text) <> 0 Then
                                    Dim filterRows() As DataRow
                                    ' A CGST of 9 builds the filter " TaxPer ='9' AND TaxCat =
                                    ' 'CGST' ". Because the columns are text, the file's TaxPer
                                    ' must be written exactly as the Single prints, for example
                                    ' 2.5 rather than 2.50. Only the first matching row is used.
                                    filterRows = InputDataSet.Tables(0).Select(" TaxPer ='" & singlecgstPer & "' AND TaxCat = 'CGST' ")

                                    If filterRows.Length > 0 Then
                                        .Col = COLCGSTDesc
                                        ' The ledger's Customer_Name becomes the description text
                                        ' and its Customer_Id the tag.
                                        .Text = Trim(filterRows(0).Item("Customer_Name"))
                                        .CellTag = Val(filterRows(0).Item("Customer_Id"))
                                    Else
                                        ' A rate with no ledger row shows a critical message box
                                        ' and leaves the description unset. The loop then goes on
                                        ' with the next tax and the next product, so one missing
                                        ' rate can raise several boxes.
                                        MsgBox("Records Not Found", vbCritical)
                                    End If
                                End If

                                .Col = COLSGSTPer
                                .Text = Format(Val(strMultiData.SGSTPer(i).ToString), Gen_Roundoff_Format)
                                Dim singlesgstPer As Single = Format(Val(strMultiData.SGSTPer(i).ToString), Gen_Roundoff_Format)
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText

                                ' SGST uses the same guard and lookup as CGST, with TaxCat 'SGST'
                                ' and the SGST description column.
                                If Val(.Text) <> 0 Then
                                    Dim filterRows() As DataRow
                                    filterRows = InputDataSet.Tables(0).Select(" TaxPer ='" & singlesgstPer & "' AND TaxCat = 'SGST' ")

                                    If filterRows.Length > 0 Then
                                        .Col = COLSGSTDesc
                                        .Text = Trim(filterRows(0).Item("Customer_Name"))
                                        .CellTag = Val(filterRows(0).Item("Customer_Id"))
                                    Else
                                        MsgBox("Records Not Found", vbCritical)
                                    End If
                                End If

                                .Col = COLIGSTPer
                                ' IGST is filled from Tax_Percentage, the same total shown in
                                ' COLGSTPer, not from a separate IGST value.
                                .Text = Format(Val(strMultiData.Tax_Percentage(i).ToString), Gen_Roundoff_Format)
                                Dim singleigstPer As Single = Format(Val(strMultiData.Tax_Percentage(i).ToString), Gen_Roundoff_Format)
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText

                                If Val(.Text) <> 0 Then
                                    Dim filterRows() As DataRow
                                    ' Looks up the IGST ledger row for that percentage with TaxCat
                                    ' 'IGST'.
                                    filterRows = InputDataSet.Tables(0).Select(" TaxPer ='" & singleigstPer & "' AND TaxCat = 'IGST' ")

                                    If filterRows.Length > 0 Then
                                        .Col = COLIGSTDesc
                                        .Text = Trim(filterRows(0).Item("Customer_Name"))
                                        .CellTag = Val(filterRows(0).Item("Customer_Id"))
                                    Else
                                        MsgBox("Records Not Found", vbCritical)
                                    End If
                                End If

                                ' Moves to the next grid row for the next picked product.
                                lngIndex = lngIndex + 1
                            Next
                        End If

                        ' Both objects are released once all rows are written.
                        pobjclsGblSearch = Nothing
                        strMultiData = Nothing
                    End If

                ' Product column: works like the item code column, but also fills the category
                ' column. When the active row already holds a product, it takes a separate replace
                ' path.
                Case COLProduct
                    If Val(TextBoxCustomerCode.Tag) = 0 Then
                        MessageBox.Show(Global_SelectCustomer_Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        TextBoxCustomerName.Focus()
                    Else
                        .Col = COLProduct
                        ' A zero product tag means the row is empty, so the picks are appended.
                        ' Otherwise the row's product is being replaced (the Else branch further
                        ' down).
                        If Val(.CellTag) = 0 Then
                            If DupProd = "N" Then
                                For lngIndex = 1 To .MaxRows
                                    .Row = lngIndex
                                    .Col = COLProduct
                                    If Val(.CellTag) <> 0 Then
                                        ProductExc = ProductExc & Val(.CellTag) & ","
                                    End If
                                Next
                                ' Here ProductCond is reset to the active filter before the
                                ' exclusion is appended, so with DupProd "N" both conditions apply
                                ' together.
                                ProductCond = " and V.Active = 'Y'"
                                If Len(Trim(ProductExc)) > 0 Then
                                    ProductExc = Microsoft.VisualBasic.Left(ProductExc, ProductExc.Length - 1)
                                    ProductCond = ProductCond & " And V.Product_Details_Id Not in (" & ProductExc & ")"
                                End If
                            Else
                                ProductCond = " and V.Active = 'Y'"
                            End If
                            Dim pobjclsGblSearch As New clsGblSearch
                            Dim strMultiData As clsGblSearch.ELMEVEX_ProductDetailsTypeMutli
                            ' Seeds the search from lngActRow, as in the item code branch.
                            .Row = lngActRow

                            'to get the product details from quotation and from master

                            If CBFromQuotation.Checked Then

                                ' Builds the same quotation filter as in the item code branch:
                                ' customer, state, export or local type, creator for users whose
                                ' Auth_User is "N", company and branch.
                                ProductCond = ProductCond & " and QH.Customer_Id=" & Val(TextBoxCustomerCode.Tag)
                                ProductCond = ProductCond & " and QH.StateId=" & Val(CmbState.SelectedValue)
                                If RbtExport.Checked Then
                                    ProductCond = ProductCond & " and QH.QuoType='Export'"
                                Else
                                    ProductCond = ProductCond & " and QH.QuoType='Local'"
                                End If
                                If gblUserDet.Auth_User = "N" Then
                                    ProductCond = ProductCond & " and QH.Created_by=" & Val(gblUserId)
                                End If
                                ProductCond = ProductCond & " and QH.Company_Id=" & Val(gblCompId)
                                ProductCond = ProductCond & " and QH.Branch_Id=" & Val(gblBranchId)
                                ProductCond = ProductCond & " and QH.Customer_Id=" & Val(TextBoxCustomerCode.Tag)

                                ' Quotation help for this column. A single source quotation copies
                                ' its reference number into TextBoxRefNo.
                                strMultiData = pobjclsGblSearch.ELMEVEX_GetProductFromQuotationMultihelp(Trim(.Text), ProductCond, "COLProduct")

                                If strMultiData.Ret Then
                                    If strMultiData.Quotationno.Length = 1 Then
                                        TextBoxRefNo.Text = strMultiData.RefNo(0)
                                    End If
                                End If
                            Else
                                ' only from product details
                                .Col = COLProduct
                                ' The product list help opens only while the product cell has no
                                ' id.
                                If Val(.CellTag) = 0 Then
                                    'to open only if the cell is not double clicked from quotation enquiry
                                    strMultiData = pobjclsGblSearch.ELMEVEX_ProductDetailsMutliHelp(Trim(.Text), ProductCond, "COLProduct")
                                End If
                            End If

                            If strMultiData.Ret = True Then
                                ' Adds one grid row per pick and starts writing at the active row,
                                ' as in the item code branch.
                                .MaxRows = .MaxRows + strMultiData.Product_Details_Id.Length
                                lngIndex = .ActiveRow

                                strid = ""
                                ' Builds the comma-separated id list for the single rate and UOM
                                ' lookup, for example "7,9".
                                For Each StrVal As String In strMultiData.Product_Details_Id
                                    strid = strid & "," & StrVal
                                Next
                                strid = Mid(strid, 2)

                                Dim Uomid As DataSet = New DataSet()
                                'to get unit price and uom details of product if it is not from quotation i.e., from master
                                If (CBFromQuotation.Checked) = False Then
                                    Uomid = Get_Quotation_Rate_UOM(strid)
                                End If

                                ' One grid row is filled for each picked product.
                                For i = 0 To strMultiData.Product_Details_Id.Length - 1
                                    .Row = lngIndex
                                    .Col = COLSel
                                    .Text = 1

                                    ' Only the product paths fill the category column, with the
                                    ' description as text and Category_Id as the tag.
                                    .Col = COLCATEGORY
                                    .Text = Trim(strMultiData.Category_Description(i).ToString)
                                    .CellTag = Val(strMultiData.Category_Id(i).ToString)

                                    If (QuotationQtyNeeded = "Y") Then
                                        .Col = COLQUANTITY
                                        .Text = ""

                                        .Col = COLOtherDesc
                                        .Text = ""
                                    Else
                                        .Col = COLQUANTITY
                                        .Text = Val(strMultiData.Quantity(i).ToString)

                                        .Col = COLOtherDesc
                                        .Text = Trim(strMultiData.OtherDesc(i).ToString)
                                    End If

                                    ' VB identifiers ignore case, so COLITEMCODE here is the same
                                    ' constant as COLItemCode.
                                    .Col = COLITEMCODE
                                    If (ProductCodeRequired = "Y") Then
                                        .Text = Trim(strMultiData.Product_Details_Code(i).ToString)
                                    Else
                                        .Text = Trim(strMultiData.ItemCode(i).ToString)
                                    End If
                                    .CellTag = Val(strMultiData.Product_Details_Id(i).ToString)

                                    .Col = COLProduct
                                    .Text = Trim(strMultiData.Product_Details_Description(i).ToString)
                                    .CellTag = Val(strMultiData.Product_Details_Id(i).ToString)

                                    .Col = COLBRAND
                                    .Text = Trim(strMultiData.Brand(i).ToString) & "/" & Trim(strMultiData.Category_Description(i).ToString)

                                    .Col = COLHSNCode
                                    .Text = Trim(strMultiData.P_HSNCode(i).ToString)

                                    ' As before, the HSN cell's tag carries ConQty.
                                    .CellTag = Val(strMultiData.ConQty(i).ToString)

                                    .Col = COLMRP
                                    .Text = Format(Val(strMultiData.mRP_Rate(i).ToString), "#0.00") 'mrp rate
                                    Dim UOMHelpStr As String
                                    If (UomHelpReq = "Y") Then
                                        .Col = COLUnit
                                        .Text = ""
                                        .CellTag = Val(strMultiData.Snd_UOM(i).ToString)
                                    Else
                                        .Col = COLUnit
                                        .Text = Trim(strMultiData.UOM_Description(i).ToString)
                                        .CellTag = Val(strMultiData.UOM_Id(i).ToString)
                                    End If

                                    ' The Sales_Rate is written first and is replaced below for
                                    ' quotation picks.
                                    .Col = COLRate
                                    If (ThreedigitsReqinSales = "Y") Then
                                        .Text = Format(Val(strMultiData.Sales_Rate(i).ToString), "#0.000")
                                    Else
                                        .Text = Format(Val(strMultiData.Sales_Rate(i).ToString), "#0.00")
                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                    End If

                                    'from quotation
                                    If CBFromQuotation.Checked Then
                                        .Col = COLRate
                                        If (ThreedigitsReqinSales = "Y") Then
                                            .Text = Format(Val(strMultiData.Quotation_Rate(i).ToString), "#0.000")
                                        Else
                                            .Text = Format(Val(strMultiData.Quotation_Rate(i).ToString), "#0.00")
                                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                        End If
                                        ' On this path the COLRate tag also receives the product's
                                        ' UOM_Id, and the COLDisAmt tag gets the same id further
                                        ' down.
                                        .CellTag = Val(strMultiData.UOM_Id(i).ToString)
                                        If (QuotationQtyNeeded = "Y") Then
                                            .Col = COLDisPer
                                            .Text = ""
                                            .CellTag = 0
                                        Else
                                            .Col = COLDisPer
                                            .Text = Val(strMultiData.DisPer(i).ToString)
                                            .CellTag = Val(strMultiData.Quotation_Rate(i).ToString)
                                        End If

                                        .Col = COLDutyLedger
                                        .Text = Trim(strMultiData.DutyLedger(i).ToString)
                                        ' Rate per conversion unit. For example, a quotation rate
                                        ' of 90 with ConQty 6 gives "15.00".
                                        .CellTag = Format(Val(strMultiData.Quotation_Rate(i).ToString) / Val(strMultiData.ConQty(i).ToString), "#0.00")

                                        If (QuotationQtyNeeded = "Y") Then
                                            .Col = COLDutyPer
                                            .Text = ""
                                            .CellTag = 0
                                        Else
                                            .Col = COLDutyPer
                                            .Text = Val(strMultiData.DutyPer(i).ToString)
                                            .CellTag = Val(strMultiData.ExciseId(i).ToString)
                                        End If

                                        .Col = COLDisAmt
                                        .CellTag = Val(strMultiData.UOM_Id(i).ToString)
                                    Else
                                        'for setting disper and dutyper for products other than selected from quotation
                                        Dim blnFoundQuot As Boolean = False
                                        ' Product list picks: values from the batch rate rows
                                        ' override the search result, using the same guards as in
                                        ' the item code branch.
                                        If Not Uomid Is Nothing Then
                                            If Uomid.Tables.Count > 0 Then
                                                If Uomid.Tables(0).Rows.Count > 0 Then
                                                    Dim strid1 As String = Val(strMultiData.Product_Details_Id(i).ToString())
                                                    Dim filterRows() As DataRow

                                                    filterRows = Uomid.Tables(0).Select("Product_Details_Id='" & strid1 & "'")

                                                    ' A zero match count leaves the Sales_Rate values
                                                    ' and sets none of the tags.
                                                    If filterRows.Length Then
                                                        .Col = COLRate
                                                        If (ThreedigitsReqinSales = "Y") Then
                                                            .Text = Format(Val(filterRows(0).Item("Rate")), "#0.000")
                                                        Else
                                                            .Text = Format(Val(filterRows(0).Item("Rate")), "#0.00")
                                                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                        End If

                                                        .Col = COLMRP
                                                        .Text = Format(Val(filterRows(0).Item("MRP_Rate")), "#0.00") 'mrp rate

                                                        If (QuotationQtyNeeded = "Y") Then
                                                            .Col = COLQUANTITY
                                                            .Text = ""

                                                            .Col = COLDutyPer
                                                            .Text = ""
                                                            .CellTag = 0

                                                            ' COLDISPer and COLDisPer are the same constant,
                                                            ' since case does not matter.
                                                            .Col = COLDISPer
                                                            .Text = ""
                                                            .CellTag = 0

                                                            .Col = COLOtherDesc
                                                            .Text = ""
                                                        Else
                                                            .Col = COLQUANTITY
                                                            .Text = Val(filterRows(0).Item("Quantity"))

                                                            .Col = COLDutyPer
                                                            .Text = Val(filterRows(0).Item("ExcisePer"))
                                                            .CellTag = Val(filterRows(0).Item("ExciseId"))

                                                            .Col = COLDutyLedger
                                                            .CellTag = Val(filterRows(0).Item("ExciseId"))

                                                            .Col = COLDISPer
                                                            .Text = Val(filterRows(0).Item("DisPer"))

                                                            .Col = COLOtherDesc
                                                            .Text = Trim(filterRows(0).Item("OtherDesc"))
                                                        End If

                                                        ' As in the item code branch, the primary UOM id is
                                                        ' parked in the COLOtherDesc tag, which is the
                                                        ' current column here.
                                                        .CellTag = Val(filterRows(0).Item("PriUOM_Id"))
                                                        Dim ValuePriUom As Double = Val(.CellTag)

                                                        .Col = COLDisAmt
                                                        .CellTag = Val(filterRows(0).Item("Uom_Id"))
                                                        Dim UomIdRow As Double = Val(.CellTag)
                                                        'If uom_id and Pri_uom_id is same then it should display the current uom and rate 
                                                        If ValuePriUom = UomIdRow Then
                                                            .Col = COLDutyPer
                                                            .CellTag = Format(Val(filterRows(0).Item("Rate")) * Val(filterRows(0).Item("ConQty")), "#0.00")
                                                            .Col = COLDisPer
                                                            .CellTag = Val(filterRows(0).Item("Rate"))
                                                        Else
                                                            .Col = COLDutyPer
                                                            .CellTag = Format(Val(filterRows(0).Item("Rate")), "#0.00")
                                                            .Col = COLDisPer
                                                            .CellTag = Val(filterRows(0).Item("Rate")) / Val(filterRows(0).Item("ConQty"))
                                                        End If

                                                    End If
                                                Else

                                                    ' An empty rate table falls back to Sales_Rate for
                                                    ' the rate cell and tags, with rate per ConQty in
                                                    ' the COLDutyPer tag.
                                                    .Col = COLDisPer
                                                    .CellTag = Val(strMultiData.Sales_Rate(i).ToString)

                                                    .Col = COLDutyPer
                                                    .CellTag = Format(Val(strMultiData.Sales_Rate(i).ToString) / Val(strMultiData.ConQty(i).ToString), "#0.00")

                                                    .Col = COLRate
                                                    If (ThreedigitsReqinSales = "Y") Then
                                                        .Text = Format(Val(strMultiData.Sales_Rate(i).ToString), "#0.000")
                                                    Else
                                                        .Text = Format(Val(strMultiData.Sales_Rate(i).ToString), "#0.00")
                                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                    End If
                                                    .CellTag = Val(strMultiData.UOM_Id(i).ToString)
                                                    .Col = COLDisAmt
                                                    .CellTag = Val(strMultiData.UOM_Id(i).ToString)
                                                End If
                                            End If
                                        End If
                                    End If

                                    'to dispay uom id in amount for calculating the amount
                                    .Col = COLAMOUNT
                                    ' The COLAMOUNT tag gets Snd_UOM, which the unit branch reads
                                    ' back later.
                                    .CellTag = Val(strMultiData.Snd_UOM(i).ToString)

                                    .Col = ColProductSalesRate
                                    .Text = Val(strMultiData.Sales_Rate(i).ToString)

                                    .Col = COLGSTPer
                                    ' GST total, shown read-only with Gen_Roundoff_Format.
                                    .Text = Format(Val(strMultiData.Tax_Percentage(i).ToString), Gen_Roundoff_Format)
                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                    .TypeHAlign = 1

                                    ' To Assign Tax details from Tax ledger
                                    .Col = COLCGSTPer
                                    .Text = Format(Val(strMultiData.CGSTPer(i).ToString), Gen_Roundoff_Format)
                                    Dim singlecgstPer As Single = Format(Val(strMultiData.CGSTPer(i).ToString), Gen_Roundoff_Format)
                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText


                                    ' Skips the CGST ledger lookup for a zero rate.
                                    If Val(.Text) <> 0 Then
                                        Dim filterRows() As DataRow
                                        ' The CGST lookup matches the Single's printed text
                                        ' against TaxPer.
                                        filterRows = InputDataSet.Tables(0).Select(" TaxPer ='" & singlecgstPer & "' AND TaxCat = 'CGST' ")

                                        If filterRows.Length > 0 Then
                                            .Col = COLCGSTDesc
                                            .Text = Trim(filterRows(0).Item("Customer_Name"))
                                            .CellTag = Val(filterRows(0).Item("Customer_Id"))
                                        Else
                                            MsgBox("Records Not Found", vbCritical)
                                        End If
                                    End If

                                    .Col = COLSGSTPer
                                    .Text = Format(Val(strMultiData.SGSTPer(i).ToString), Gen_Roundoff_Format)
                                    Dim singlesgstPer As Single = Format(Val(strMultiData.SGSTPer(i).ToString), Gen_Roundoff_Format)
                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText

                                    ' Same SGST guard and lookup as in the item code branch.
                                    If Val(.Text) <> 0 Then
                                        Dim filterRows() As DataRow
                                        filterRows = InputDataSet.Tables(0).Select(" TaxPer ='" & singlesgstPer & "' AND TaxCat = 'SGST' ")

                                        If filterRows.Length > 0 Then
                                            .Col = COLSGSTDesc
                                            .Text = Trim(filterRows(0).Item("Customer_Name"))
                                            .CellTag = Val(filterRows(0).Item("Customer_Id"))
                                        Else
                                            MsgBox("Records Not Found", vbCritical)
                                        End If
                                    End If

                                    .Col = COLIGSTPer
                                    ' IGST uses Tax_Percentage, the same figure as COLGSTPer.
                                    .Text = Format(Val(strMultiData.Tax_Percentage(i).ToString), Gen_Roundoff_Format)
                                    Dim singleigstPer As Single = Format(Val(strMultiData.Tax_Percentage(i).ToString), Gen_Roundoff_Format)
                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText

                                    If Val(.Text) <> 0 Then
                                        Dim filterRows() As DataRow
                                        ' The IGST ledger lookup uses the Tax_Percentage value.
                                        filterRows = InputDataSet.Tables(0).Select(" TaxPer ='" & singleigstPer & "' AND TaxCat = 'IGST' ")

                                        If filterRows.Length > 0 Then
                                            .Col = COLIGSTDesc
                                            .Text = Trim(filterRows(0).Item("Customer_Name"))
                                            .CellTag = Val(filterRows(0).Item("Customer_Id"))
                                        Else
                                            MsgBox("Records Not Found", vbCritical)
                                        End If
                                    End If

                                    ' Resetting .Row has no lasting effect, because the next pass
                                    ' sets .Row from lngIndex again.
                                    .Row = .ActiveRow
                                    lngIndex = lngIndex + 1
                                Next
                            End If
                            pobjclsGblSearch = Nothing
                            strMultiData = Nothing
                        Else
                            ' Replace path for a row that already holds a product. The three tax
                            ' ledger descriptions are cleared first, so that a new product whose
                            ' rate is zero, and whose lookup is therefore skipped, does not keep
                            ' the old ledger names.
                            With GridDetails
                                .Row = .ActiveRow
                                .Col = COLProduct
                                ' Remembers the replaced product's id as text. Refilled cells
                                ' compare it with each picked id to decide whether to overwrite or
                                ' keep the user's entries.
                                strOldProductcode = Val(.CellTag)
                                .Col = COLCGSTDesc
                                .Text = ""
                                .Col = COLSGSTDesc
                                .Text = ""

                                .Col = COLIGSTDesc
                                .Text = ""
                            End With

                            ' The exclusion list here skips the active row's own product, so that
                            ' product can be picked again. For example, tags 7 (active), 3 and 9
                            ' give " And V.Product_Details_Id Not in (3,9)".
                            If DupProd = "N" Then
                                .Col = COLProduct
                                .Row = .ActiveRow
                                ' strid is set only when DupProd is "N". Otherwise it stays empty,
                                ' and Val of it is 0 in the tests below.
                                strid = Val(.CellTag)
                                For lngIndex = 1 To .MaxRows
                                    .Row = lngIndex
                                    .Col = COLProduct
                                    If (Val(.CellTag) <> 0) And (Val(.CellTag) <> strid) Then
                                        ProductExc = ProductExc & Val(.CellTag) & ","
                                    End If
                                Next
                                If Len(Trim(ProductExc)) > 0 Then
                                    ProductExc = Microsoft.VisualBasic.Left(ProductExc, ProductExc.Length - 1)
                                    ProductCond = ProductCond & " And V.Product_Details_Id Not in (" & ProductExc & ")"
                                End If
                            Else
                                ' For other DupProd values only the active filter applies. When
                                ' DupProd is "N", this path adds only the exclusion.
                                ProductCond = " and V.Active = 'Y'"
                            End If

                            Dim pobjclsGblSearch As New clsGblSearch
                            Dim strMultiData As clsGblSearch.ELMEVEX_ProductDetailsTypeMutli
                            ' The seed text comes from lngActRow.
                            .Row = lngActRow

                            ' The quotation filter is the same as in the other two paths.
                            If CBFromQuotation.Checked Then
                                'to get quotation details
                                ProductCond = ProductCond & " and QH.Customer_Id=" & Val(TextBoxCustomerCode.Tag)
                                ProductCond = ProductCond & " and QH.StateId=" & Val(CmbState.SelectedValue)
                                If RbtExport.Checked Then
                                    ProductCond = ProductCond & " and QH.QuoType='Export'"
                                Else
                                    ProductCond = ProductCond & " and QH.QuoType='Local'"
                                End If
                                If gblUserDet.Auth_User = "N" Then
                                    ProductCond = ProductCond & " and QH.Created_by=" & Val(gblUserId)
                                End If
                                ProductCond = ProductCond & " and QH.Company_Id=" & Val(gblCompId)
                                ProductCond = ProductCond & " and QH.Branch_Id=" & Val(gblBranchId)
                                ProductCond = ProductCond & " and QH.Customer_Id=" & Val(TextBoxCustomerCode.Tag)

                                strMultiData = pobjclsGblSearch.ELMEVEX_GetProductFromQuotationMultihelp(Trim(.Text), ProductCond, "COLProduct")

                                If strMultiData.Ret Then
                                    If strMultiData.Quotationno.Length = 1 Then
                                        TextBoxRefNo.Text = strMultiData.RefNo(0)
                                    End If
                                End If
                            Else
                                ' only from product details

                                .Col = COLProduct
                                ' Unlike the append paths, the product list help opens here
                                ' without checking the cell's tag.
                                strMultiData = pobjclsGblSearch.ELMEVEX_ProductDetailsMutliHelp(Trim(.Text), ProductCond, "COLProduct")
                            End If

                            Dim Index As Integer
                            Dim blnGridCellsheetChange As Integer
                            If strMultiData.Ret = True Then
                                ' The grid grows by picks minus one, because the first pick reuses
                                ' the active row. For example, with active row 5 and 3 picks, two
                                ' rows are inserted after row 5, which pushes the rows below them
                                ' down.
                                .MaxRows = .MaxRows + strMultiData.Product_Details_Id.Length - 1
                                lngIndex = .ActiveRow
                                If strMultiData.Product_Details_Id.Length > 1 Then
                                    .InsertRows(lngIndex + 1, strMultiData.Product_Details_Id.Length - 1)
                                End If

                                ' Comma-separated id list for the batch rate and UOM lookup.
                                Dim strProductIdList As String = ""
                                For Each StrVal As String In strMultiData.Product_Details_Id
                                    strProductIdList = strProductIdList & "," & StrVal
                                Next
                                strProductIdList = Mid(strProductIdList, 2)
                                Dim Uomid As DataSet = New DataSet()
                                'to get unit price and uom details of product if it is not from quotation i.e., from master
                                If (CBFromQuotation.Checked) = False Then
                                    Uomid = Get_Quotation_Rate_UOM(strProductIdList)
                                End If

                                ' Sets the flag when the re-picked set contains the product
                                ' already on the active row.
                                Index = 0
                                blnGridCellsheetChange = 0
                                For Each StrCmp As String In strMultiData.Product_Details_Id
                                    If strMultiData.Product_Details_Id(Index) = Val(strid) Then
                                        blnGridCellsheetChange = 1
                                    End If
                                    Index = Index + 1
                                Next

                                ' A pick equal to the row's old product only refreshes its
                                ' description on the active row. When that product is among the
                                ' picks, the first other pick moves one row down so it does not
                                ' overwrite the active row. For example, row 5 holds 7 and the
                                ' picks are 3, 7, 9: product 3 goes to row 6, product 7 stays on
                                ' row 5 and product 9 goes to row 7.
                                For i = 0 To strMultiData.Product_Details_Id.Length - 1
                                    If (strMultiData.Product_Details_Id(i) = Val(strid)) Then
                                        .Row = .ActiveRow
                                        .Col = COLProduct
                                        .Text = Trim(strMultiData.Product_Details_Description(i).ToString)
                                    Else
                                        ' The flag is cleared after its one use, so later picks
                                        ' simply follow lngIndex.
                                        If blnGridCellsheetChange = 1 Then
                                            lngIndex = lngIndex + 1
                                            blnGridCellsheetChange = 0
                                        Else
                                            lngIndex = lngIndex
                                        End If

                                        .Row = lngIndex
                                        .Col = COLSel
                                        .Text = 1

                                        .Col = COLCATEGORY
                                        .Text = Trim(strMultiData.Category_Description(i).ToString)
                                        .CellTag = Val(strMultiData.Category_Id(i).ToString)

                                        .Col = COLItemCode
                                        If (ProductCodeRequired = "Y") Then
                                            .Text = Trim(strMultiData.Product_Details_Code(i).ToString)
                                        Else
                                            .Text = Trim(strMultiData.ItemCode(i).ToString)
                                        End If
                                        .CellTag = Val(strMultiData.Product_Details_Id(i).ToString)

                                        .Col = COLProduct
                                        .Text = Trim(strMultiData.Product_Details_Description(i).ToString)
                                        .CellTag = Val(strMultiData.Product_Details_Id(i).ToString)

                                        'to get product id
                                        strProductCode = Val(strMultiData.Product_Details_Id(i).ToString)

                                        .Col = COLBRAND
                                        .Text = Trim(strMultiData.Brand(i).ToString) & "/" & Trim(strMultiData.Category_Description(i).ToString)

                                        .Col = COLHSNCode
                                        .Text = Trim(strMultiData.P_HSNCode(i).ToString)

                                        ' ConQty goes into the HSN cell's tag, as in the other
                                        ' paths.
                                        .CellTag = Val(strMultiData.ConQty(i).ToString)

                                        ' Cells are overwritten for a different product. For the
                                        ' same product they are refilled only when zero or blank,
                                        ' so values the user typed survive a re-pick. Val of
                                        ' ordinary text is 0, so a non-numeric entry passes the
                                        ' zero test too.
                                        If (QuotationQtyNeeded = "Y") Then
                                            .Col = COLQUANTITY
                                            If strOldProductcode <> strProductCode Then
                                                .Text = ""
                                            Else
                                                If Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                    .Text = ""
                                                End If
                                            End If

                                            .Col = COLOtherDesc
                                            If strOldProductcode <> strProductCode Then
                                                .Text = ""
                                            Else
                                                If Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                    .Text = ""
                                                End If
                                            End If
                                        Else
                                            ' Without typed quantities, the search result's
                                            ' quantity and other description go in under the same
                                            ' keep-or-overwrite rule.
                                            .Col = COLQUANTITY
                                            If strOldProductcode <> strProductCode Then
                                                .Text = Val(strMultiData.Quantity(i).ToString)
                                            Else
                                                If Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                    .Text = Val(strMultiData.Quantity(i).ToString)
                                                End If
                                            End If

                                            .Col = COLOtherDesc
                                            If strOldProductcode <> strProductCode Then
                                                .Text = Trim(strMultiData.OtherDesc(i).ToString)
                                            Else
                                                If Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                    .Text = Trim(strMultiData.OtherDesc(i).ToString)
                                                End If
                                            End If
                                        End If

                                        ' The MRP follows the same rule, to two decimals.
                                        .Col = COLMRP
                                        If strOldProductcode <> strProductCode Then
                                            .Text = Format(Val(strMultiData.mRP_Rate(i).ToString), "#0.00") 'mrp rate
                                        Else
                                            If Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                .Text = Format(Val(strMultiData.mRP_Rate(i).ToString), "#0.00") 'mrp rate
                                            End If
                                        End If

                                        ' The discount percent and its quotation-rate tag also
                                        ' follow the keep-or-overwrite rule.
                                        If (QuotationQtyNeeded = "Y") Then
                                            .Col = COLDISPer
                                            If strOldProductcode <> strProductCode Then
                                                .Text = ""
                                                .CellTag = 0
                                            Else
                                                If Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                    .Text = ""
                                                    .CellTag = 0
                                                End If
                                            End If

                                        Else
                                            .Col = COLDISPer
                                            If strOldProductcode <> strProductCode Then
                                                .Text = Val(strMultiData.DisPer(i).ToString)
                                                .CellTag = Val(strMultiData.Quotation_Rate(i).ToString)
                                            Else
                                                If Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                    .Text = Val(strMultiData.DisPer(i).ToString)
                                                    .CellTag = Val(strMultiData.Quotation_Rate(i).ToString)
                                                End If
                                            End If

                                        End If

                                        ' Duty percent comes from DutyPer for quotation picks and
                                        ' from ExcisePer for product list picks, and the tag holds
                                        ' ExciseId in both cases.
                                        If CBFromQuotation.Checked Then

                                            If (QuotationQtyNeeded = "Y") Then
                                                .Col = COLDutyPer
                                                If strOldProductcode <> strProductCode Then
                                                    .Text = ""
                                                    .CellTag = 0
                                                Else
                                                    If Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                        .Text = ""
                                                        .CellTag = 0
                                                    End If
                                                End If
                                            Else
                                                .Col = COLDutyPer
                                                If strOldProductcode <> strProductCode Then
                                                    .Text = Val(strMultiData.DutyPer(i).ToString)
                                                    .CellTag = Val(strMultiData.ExciseId(i).ToString)
                                                Else
                                                    If Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                        .Text = Val(strMultiData.DutyPer(i).ToString)
                                                        .CellTag = Val(strMultiData.ExciseId(i).ToString)
                                                    End If
                                                End If
                                            End If
                                        Else
                                            If (QuotationQtyNeeded = "Y") Then
                                                .Col = COLDutyPer
                                                If strOldProductcode <> strProductCode Then
                                                    .Text = ""
                                                    .CellTag = 0
                                                Else
                                                    If Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                        .Text = ""
                                                        .CellTag = 0
                                                    End If
                                                End If
                                            Else
                                                .Col = COLDutyPer
                                                If strOldProductcode <> strProductCode Then
                                                    .Text = Val(strMultiData.ExcisePer(i).ToString)
                                                    .CellTag = Val(strMultiData.ExciseId(i).ToString)
                                                Else
                                                    If Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                        .Text = Val(strMultiData.ExcisePer(i).ToString)
                                                        .CellTag = Val(strMultiData.ExciseId(i).ToString)
                                                    End If
                                                End If
                                            End If
                                        End If

                                        ' The unit cell is set with no keep test, so a re-pick
                                        ' always resets the unit text and tag.
                                        If (UomHelpReq = "Y") Then
                                            .Col = COLUnit
                                            .Text = ""
                                            .CellTag = Val(strMultiData.Snd_UOM(i).ToString)
                                        Else
                                            .Col = COLUnit
                                            .Text = Trim(strMultiData.UOM_Description(i).ToString)
                                            .CellTag = Val(strMultiData.UOM_Id(i).ToString)
                                        End If


                                        ' The rate cell first gets the unformatted Sales_Rate,
                                        ' under the keep rule. The blocks below may then format or
                                        ' replace it.
                                        .Col = COLRate
                                        If strOldProductcode <> strProductCode Then
                                            .Text = Val(strMultiData.Sales_Rate(i).ToString)
                                        Else
                                            If Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                .Text = Val(strMultiData.Sales_Rate(i).ToString)
                                            End If
                                        End If

                                        'from quotation
                                        If CBFromQuotation.Checked Then
                                            ' Quotation picks replace the rate with the quoted
                                            ' price, using the three-decimal or two-decimal
                                            ' format.
                                            .Col = COLRate
                                            If (ThreedigitsReqinSales = "Y") Then
                                                If strOldProductcode <> strProductCode Then
                                                    .Text = Format(Val(strMultiData.Quotation_Rate(i).ToString), "#0.000")
                                                Else
                                                    If Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                        .Text = Format(Val(strMultiData.Quotation_Rate(i).ToString), "#0.000")
                                                    End If
                                                End If

                                            Else
                                                If strOldProductcode <> strProductCode Then
                                                    .Text = Format(Val(strMultiData.Quotation_Rate(i).ToString), "#0.000")
                                                    .Text = Format(Val(strMultiData.Quotation_Rate(i).ToString), "#0.00")
                                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                Else
                                                    If Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                        .Text = Format(Val(strMultiData.Quotation_Rate(i).ToString), "#0.000")
                                                        .Text = Format(Val(strMultiData.Quotation_Rate(i).ToString), "#0.00")
                                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                    End If
                                                End If
                                            End If
                                            ' The COLRate tag holds the product's UOM_Id.
                                            .CellTag = Val(strMultiData.UOM_Id(i).ToString)
                                            If (QuotationQtyNeeded = "Y") Then
                                                .Col = COLDisPer
                                                If strOldProductcode <> strProductCode Then
                                                    .Text = ""
                                                Else
                                                    If Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                        .Text = ""
                                                    End If
                                                End If
                                            Else
                                                .Col = COLDisPer
                                                If strOldProductcode <> strProductCode Then
                                                    .Text = Val(strMultiData.DisPer(i).ToString)
                                                Else
                                                    If Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                        .CellTag = Val(strMultiData.Quotation_Rate(i).ToString)
                                                    End If
                                                End If

                                            End If
                                            ' With typed quantities, the quantity is cleared
                                            ' regardless of whether the product changed.
                                            If (QuotationQtyNeeded = "Y") Then
                                                .Col = COLQUANTITY
                                                .Text = ""
                                            Else
                                                .Col = COLQUANTITY
                                                If strOldProductcode <> strProductCode Then
                                                    .Text = Val(strMultiData.Quantity(i).ToString)
                                                Else
                                                    If Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                        .Text = Val(strMultiData.Quantity(i).ToString)
                                                    End If
                                                End If
                                            End If

                                            .Col = COLDutyLedger
                                            .Text = Trim(strMultiData.DutyLedger(i).ToString)
                                            ' The COLDutyLedger tag gets the quotation rate
                                            ' divided by ConQty. For example, 120 with ConQty 12
                                            ' gives "10.00".
                                            .CellTag = Format(Val(strMultiData.Quotation_Rate(i).ToString) / Val(strMultiData.ConQty(i).ToString), "#0.00")

                                            If (QuotationQtyNeeded = "Y") Then
                                                .Col = COLDutyPer
                                                If strOldProductcode <> strProductCode Then
                                                    .Text = ""
                                                Else
                                                    If Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                        .Text = ""
                                                    End If
                                                End If
                                            Else
                                                .Col = COLDutyPer
                                                If strOldProductcode <> strProductCode Then
                                                    .Text = Val(strMultiData.DutyPer(i).ToString)
                                                Else
                                                    If Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                        .CellTag = Val(strMultiData.ExciseId(i).ToString)
                                                    End If
                                                End If
                                            End If

                                            ' The COLDisAmt tag holds UOM_Id for quotation picks.
                                            .Col = COLDisAmt
                                            .CellTag = Val(strMultiData.UOM_Id(i).ToString)
                                        Else
                                            Dim blnFoundQuot As Boolean = False
                                            If Not Uomid Is Nothing Then
                                                If Uomid.Tables.Count > 0 Then
                                                    ' Product list picks use the batch rate rows when
                                                    ' there are any, matched by product id as text.
                                                    If Uomid.Tables(0).Rows.Count > 0 Then
                                                        Dim strid1 As String = Val(strMultiData.Product_Details_Id(i).ToString())
                                                        Dim filterRows() As DataRow

                                                        filterRows = Uomid.Tables(0).Select("Product_Details_Id='" & strid1 & "'")

                                                        ' Only a matching rate row changes the cells. With
                                                        ' no match, the values already written stay.
                                                        If filterRows.Length Then
                                                            .Col = COLRate
                                                            If (ThreedigitsReqinSales = "Y") Then
                                                                If strOldProductcode <> strProductCode Then
                                                                    .Text = Format(Val(filterRows(0).Item("Rate")), "#0.000")
                                                                Else
                                                                    If Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                                        .Text = Format(Val(filterRows(0).Item("Rate")), "#0.000")
                                                                    End If
                                                                End If
                                                            Else
                                                                If strOldProductcode <> strProductCode Then
                                                                    .Text = Format(Val(filterRows(0).Item("Rate")), "#0.00")
                                                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                                Else
                                                                    If Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                                        .Text = Format(Val(filterRows(0).Item("Rate")), "#0.00")
                                                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                                    End If
                                                                End If
                                                            End If

                                                            ' With typed quantities, these cells are cleared
                                                            ' with no keep test, and the duty ledger tag is
                                                            ' reset to 0.
                                                            If (QuotationQtyNeeded = "Y") Then
                                                                .Col = COLQUANTITY
                                                                .Text = ""

                                                                .Col = COLDutyPer
                                                                .Text = ""

                                                                .Col = COLDutyLedger
                                                                .CellTag = 0

                                                                .Col = COLDISPer
                                                                .Text = ""

                                                                .Col = COLOtherDesc
                                                                .Text = ""
                                                            Else
                                                                .Col = COLQUANTITY
                                                                If strOldProductcode <> strProductCode Then
                                                                    .Text = Val(filterRows(0).Item("Quantity"))
                                                                Else
                                                                    If Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                                        .Text = Val(filterRows(0).Item("Quantity"))
                                                                    End If
                                                                End If

                                                                .Col = COLDutyPer
                                                                If strOldProductcode <> strProductCode Then
                                                                    .Text = Val(filterRows(0).Item("ExcisePer"))
                                                                Else
                                                                    If Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                                        .Text = Val(filterRows(0).Item("ExcisePer"))
                                                                    End If
                                                                End If

                                                                ' The keep test here reads the duty ledger's text,
                                                                ' while the value written is its tag (the excise
                                                                ' id).
                                                                .Col = COLDutyLedger
                                                                If strOldProductcode <> strProductCode Then
                                                                    .CellTag = Val(filterRows(0).Item("ExciseId"))
                                                                Else
                                                                    If Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                                        .CellTag = Val(filterRows(0).Item("ExciseId"))
                                                                    End If
                                                                End If

                                                                .Col = COLDISPer
                                                                If strOldProductcode <> strProductCode Then
                                                                    .Text = Val(filterRows(0).Item("DisPer"))
                                                                Else
                                                                    If Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                                        .Text = Val(filterRows(0).Item("DisPer"))
                                                                    End If
                                                                End If

                                                                .Col = COLOtherDesc
                                                                If strOldProductcode <> strProductCode Then
                                                                    .Text = Trim(filterRows(0).Item("OtherDesc"))
                                                                Else
                                                                    If Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                                        .Text = Trim(filterRows(0).Item("OtherDesc"))
                                                                    End If
                                                                End If

                                                            End If

                                                            ' The current column is COLOtherDesc from either
                                                            ' branch, so its tag briefly holds the primary UOM
                                                            ' id for the comparison.
                                                            .CellTag = Val(filterRows(0).Item("PriUOM_Id"))
                                                            Dim ValuePriUom As Double = Val(.CellTag)

                                                            .Col = COLDisAmt
                                                            .CellTag = Val(filterRows(0).Item("Uom_Id"))
                                                            Dim UomIdRow As Double = Val(.CellTag)
                                                            'If uom_id and Pri_uom_id is same then it should display the current uom and rate 
                                                            If ValuePriUom = UomIdRow Then
                                                                .Col = COLDutyPer
                                                                .CellTag = Format(Val(filterRows(0).Item("Rate")) * Val(filterRows(0).Item("ConQty")), "#0.00")
                                                                .Col = COLDisPer
                                                                .CellTag = Val(filterRows(0).Item("Rate"))
                                                            Else
                                                                .Col = COLDutyPer
                                                                .CellTag = Format(Val(filterRows(0).Item("Rate")), "#0.00")
                                                                .Col = COLDisPer
                                                                .CellTag = Val(filterRows(0).Item("Rate")) / Val(filterRows(0).Item("ConQty"))
                                                            End If
                                                        End If
                                                    Else
                                                        ' An empty rate table falls back to Sales_Rate. The
                                                        ' rate text is kept for a same-product re-pick
                                                        ' unless it is zero or blank.
                                                        .Col = COLDisPer
                                                        .CellTag = Val(strMultiData.Sales_Rate(i).ToString)

                                                        .Col = COLDutyPer
                                                        .CellTag = Format(Val(strMultiData.Sales_Rate(i).ToString) / Val(strMultiData.ConQty(i).ToString), "#0.00")

                                                        .Col = COLRate
                                                        If (ThreedigitsReqinSales = "Y") Then
                                                            If strOldProductcode <> strProductCode Then
                                                                .Text = Format(Val(strMultiData.Sales_Rate(i).ToString), "#0.000")
                                                            Else
                                                                If Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                                    .Text = Format(Val(strMultiData.Sales_Rate(i).ToString), "#0.000")
                                                                End If
                                                            End If
                                                        Else
                                                            If strOldProductcode <> strProductCode Then
                                                                .Text = Format(Val(strMultiData.Sales_Rate(i).ToString), "#0.00")
                                                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                            Else
                                                                If Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                                    .Text = Format(Val(strMultiData.Sales_Rate(i).ToString), "#0.00")
                                                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                                End If
                                                            End If
                                                        End If
                                                        ' The COLRate and COLDisAmt tags both get the
                                                        ' product's UOM_Id in the fallback.
                                                        .CellTag = Val(strMultiData.UOM_Id(i).ToString)
                                                        .Col = COLDisAmt
                                                        .CellTag = Val(strMultiData.UOM_Id(i).ToString)
                                                    End If

                                                End If
                                            End If

                                        End If

                                        ' The COLAMOUNT tag is reset to Snd_UOM on every written
                                        ' row, even for a same-product re-pick.
                                        .Col = COLAMOUNT
                                        .CellTag = Val(strMultiData.Snd_UOM(i).ToString)

                                        .Col = ColProductSalesRate
                                        .Text = Val(strMultiData.Sales_Rate(i).ToString)

                                        .Col = COLGSTPer
                                        ' The GST total is always refreshed and shown read-only.
                                        .Text = Format(Val(strMultiData.Tax_Percentage(i).ToString), Gen_Roundoff_Format)
                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                        .TypeHAlign = 1

                                        ' To Assign Tax details from Tax ledger
                                        .Col = COLCGSTPer
                                        .Text = Format(Val(strMultiData.CGSTPer(i).ToString), Gen_Roundoff_Format)
                                        Dim singlecgstPer As Single = Format(Val(strMultiData.CGSTPer(i).ToString), Gen_Roundoff_Format)
                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText

                                        ' A zero CGST leaves the description blank; it was already
                                        ' cleared at the start of the replace path.
                                        If Val(.Text) <> 0 Then
                                            Dim filterRows() As DataRow
                                            filterRows = InputDataSet.Tables(0).Select(" TaxPer ='" & singlecgstPer & "' AND TaxCat = 'CGST' ")

                                            If filterRows.Length > 0 Then
                                                .Col = COLCGSTDesc
                                                .Text = Trim(filterRows(0).Item("Customer_Name"))
                                                .CellTag = Val(filterRows(0).Item("Customer_Id"))
                                            Else
                                                MsgBox("Records Not Found", vbCritical)
                                            End If
                                        End If

                                        .Col = COLSGSTPer
                                        .Text = Format(Val(strMultiData.SGSTPer(i).ToString), Gen_Roundoff_Format)
                                        Dim singlesgstPer As Single = Format(Val(strMultiData.SGSTPer(i).ToString), Gen_Roundoff_Format)
                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText

                                        ' The SGST ledger lookup uses the same guard and message.
                                        If Val(.Text) <> 0 Then
                                            Dim filterRows() As DataRow
                                            filterRows = InputDataSet.Tables(0).Select(" TaxPer ='" & singlesgstPer & "' AND TaxCat = 'SGST' ")

                                            If filterRows.Length > 0 Then
                                                .Col = COLSGSTDesc
                                                .Text = Trim(filterRows(0).Item("Customer_Name"))
                                                .CellTag = Val(filterRows(0).Item("Customer_Id"))
                                            Else
                                                MsgBox("Records Not Found", vbCritical)
                                            End If
                                        End If

                                        .Col = COLIGSTPer
                                        .Text = Format(Val(strMultiData.Tax_Percentage(i).ToString), Gen_Roundoff_Format)
                                        ' IGST is taken from Tax_Percentage, the same total as
                                        ' COLGSTPer.
                                        Dim singleigstPer As Single = Format(Val(strMultiData.Tax_Percentage(i).ToString), Gen_Roundoff_Format)
                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText

                                        ' The IGST ledger lookup uses the Tax_Percentage-derived
                                        ' Single.
                                        If Val(.Text) <> 0 Then
                                            Dim filterRows() As DataRow
                                            filterRows = InputDataSet.Tables(0).Select(" TaxPer ='" & singleigstPer & "' AND TaxCat = 'IGST' ")

                                            If filterRows.Length > 0 Then
                                                .Col = COLIGSTDesc
                                                .Text = Trim(filterRows(0).Item("Customer_Name"))
                                                .CellTag = Val(filterRows(0).Item("Customer_Id"))
                                            Else
                                                MsgBox("Records Not Found", vbCritical)
                                            End If
                                        End If

                                        ' Only rows written by a non-matching pick advance
                                        ' lngIndex; the active row's own product does not.
                                        lngIndex = lngIndex + 1
                                    End If
                                Next
                            End If
                            ' Releases the search objects for the replace path.
                            pobjclsGblSearch = Nothing
                            strMultiData = Nothing
                        End If

                    End If

                ' The duty ledger column reacts only when UOM is "F2". It calls Excise_Help with
                ' the active row as the current row and then passes that row to GridCalculation;
                ' other UOM values do nothing.
                Case COLDutyLedger
                    If UOM = "F2" Then
                        .Row = .ActiveRow
                        Excise_Help()
                        GridCalculation(GridDetails.ActiveRow)
                    End If
                ' Unit column: opens a UOM help for the active row, optionally narrowed to the
                ' units listed for its product.
                Case COLUnit
                    ' Uom help
                    Dim objclsGblSearch As New clsGblSearch

                    Dim Gblstructure As clsGblSearch.ELMEVEX_UOMType
                    Gblstructure = New clsGblSearch.ELMEVEX_UOMType()
                    Dim StrProdId As String = ""
                    Dim GlobalFld_Id As Integer
                    Dim shortColActive As Short
                    Dim shortColRate As Short

                    ' The Snd_UOM id and UOM id that the product fill left in the COLAMOUNT and
                    ' COLRate tags are read from lngActRow.
                    .Row = lngActRow
                    .Col = COLAMOUNT
                    ' The COLAMOUNT and COLRate tags were set by the product fill. Assigning a tag
                    ' to a Short raises an exception when the id is above 32767.
                    shortColActive = Val(.CellTag)
                    .Col = COLRate
                    shortColRate = Val(.CellTag)

                    .Row = .ActiveRow
                    .Col = COLProduct
                    ' Without a product on the row, no unit list is fetched and ProductCond stays
                    ' empty, so the help is not narrowed.
                    If Val(.CellTag) <> 0 Then
                        StrProdId = Get_Product_UOM(CInt(Val(.CellTag)))
                    End If

                    If StrProdId <> "" Then
                        ' For example, a list "3,5" from Get_Product_UOM gives " and UOM_Id in
                        ' (3,5)".
                        ProductCond = " and UOM_Id in " & "(" & StrProdId & ")"
                    End If

                    .Col = COLUnit
                    ' With UOM "F1" the help ignores the product's unit list and shows every unit.
                    ' Any other value passes the narrowed condition.
                    If UOM = "F1" Then
                        Gblstructure = objclsGblSearch.ELMEVEX_UOMHelp(Trim(.Text), "")
                    Else
                        Gblstructure = objclsGblSearch.ELMEVEX_UOMHelp(Trim(.Text), ProductCond)
                    End If

                    ' Only a confirmed choice writes the unit description and id into lngActRow. A
                    ' cancelled help leaves the cell unchanged.
                    If Gblstructure.Ret = True Then
                        .Row = lngActRow
                        .Col = COLUnit
                        .Text = Trim(Gblstructure.uom_Description)
                        .CellTag = Trim(Gblstructure.UOM_Id)
                    End If

                    ' Compares the Snd_UOM id read from COLAMOUNT with the unit cell's tag. Both
                    ' outcomes leave COLItemCode as the current column.
                    If shortColActive = CDbl(.CellTag) Then
                        .Col = COLItemCode
                    Else
                        .Col = COLItemCode
                    End If
            End Select
        End With

    End Sub

End Class
End Namespace
