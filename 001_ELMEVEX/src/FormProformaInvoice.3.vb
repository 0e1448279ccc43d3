' Opens the lookup that fits the GridDetails column the user is in and writes the chosen values
' back into the grid. A pick by item code or by description runs the catalogue or quotation
' multi-select search and grows the grid by one row per pick. Each row then gets its visible text
' and hidden cell tags, a rate from Get_Quotation_Rate_UOM or the catalogue, and CGST, SGST and
' IGST ledgers found in a tax XML read on every call. A unit pick can be limited through
' Get_Product_UOM and marks the row's unit as primary or secondary, while a challan pick builds a
' filter of pending delivery challans and hands it to Retrive_New. Form-level settings such as
' DupProduct, UomHelpReq, QuotationQtyNeeded, ThreedigitsReqinSales and ProductCodeRequired decide
' what is written, and item-code help opens only once a customer id sits in
' TextBoxCustomerCode.Tag.
Imports BarcodeLib.Barcode.WinForms
Imports FPUSpreadADO
Imports ELMEVEX.CATEGORY
Namespace ELMEVEX
Partial Public Class FormProformaInvoice
    Inherits System.Windows.Forms.Form

    'Help for various controls in Spread
    Private Sub GridHelp(ByVal lngActCol As Long, ByVal lngActRow As Long, ByVal UOM As String, Optional ByVal KeyType As String = "F2")
        ' Opens the help for the grid column the user is in. That is product lookup by code or by
        ' description (from the catalogue or the customer's quotations), unit of measure, or
        ' pending delivery challans. Every read and write goes through GridDetails' current Row
        ' and Col. Each .Text or .CellTag line therefore acts on whichever cell the last .Row and
        ' .Col assignments selected, and reordering those assignments puts values into other
        ' cells.
        Dim strwhereCondition As String = ""
        ' strSupplierIds gathers ids to keep out of a help list. On the description path it holds
        ' product ids, and on the challan path it holds challan detail ids from the challan cell
        ' tags. Ids are added with a trailing comma each time, so the last comma must be cut
        ' before the list goes into a NOT IN clause.
        Dim strSupplierIds As String = ""
        ' strSINo keeps, as text, the product id that was on the active row before a re-pick.
        ' Picks are compared with it through Val, so the row's own product can be recognised among
        ' them.
        Dim strSINo As String = ""
        ' strFullReceivedId holds the active row's product id while the exclusion list is built in
        ' a re-pick. The other rows' ids are compared with it as numbers, not as text.
        Dim strFullReceivedId As String = ""
        ' strdeliveryChellIds collects the challan numbers returned by the challan help as a comma
        ' list, which becomes the IN clause handed to Retrive_New.
        Dim strdeliveryChellIds As String = ""
        ' strDCWhereCondition is kept apart from strwhereCondition. The first loads the chosen
        ' challans' lines through Retrive_New, while the second only filters what the challan
        ' search window offers.
        Dim strDCWhereCondition As String = ""
        ' A Double starts at 0, so the signed round-off total begins from zero on each call and
        ' only the challan entries returned by this help add to it.
        Dim strDeliveryRoundOf As Double

        ' The tax ledger table is read from Taxledgetdetails.Xml in the startup folder on every
        ' call, before the column is examined. The file must therefore exist there, or ReadXml
        ' throws even for unit or challan help. Its first table must have TaxPer, TaxCat,
        ' Customer_Name and Customer_Id columns.
        Dim PRFilename As String = Application.StartupPath + "\Taxledgetdetails.Xml"
        ' PRDs is created and filled for this call only and is never written to below. Each ledger
        ' lookup runs a Select on its first table and uses only the first DataRow returned.
        Dim PRDs As New DataSet
        PRDs.ReadXml(PRFilename)

        ' Inside this block every bare .Row, .Col, .Text, .CellTag, .CellType and .MaxRows refers
        ' to GridDetails. lngActRow comes from the caller and .ActiveRow is read from the grid,
        ' and the product paths use both of them as the row the help was opened on.
        With GridDetails
            ' Help exists for four columns only: item code, description, unit and challan number.
            ' Any other column leaves the grid untouched, although the tax XML has already been
            ' read by then.
            Select Case lngActCol
                ' Help keyed by item code fills one grid row per product picked, starting at the
                ' active row, and then recalculates the active row. Unlike the description column,
                ' this path does not look at the challan tag before opening the help.
                Case COLItemCode

                    ' Product help needs a customer first. The customer text box keeps the
                    ' customer id in its Tag, and 0 or empty means none has been picked.
                    If Val(TextBoxCustomerCode.Tag) = 0 Then
                        ' The text comes from Global_SelectCustomer_Message. Focus moves to the
                        ' customer box so that a customer can be chosen before the help is tried
                        ' again.
                        MessageBox.Show(Global_SelectCustomer_Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        TextBoxCustomerCode.Focus()
                        Exit Sub
                    End If

                    ' J walks grid rows 1 to MaxRows while the duplicate list is built. Grid rows
                    ' are numbered from 1, not 0.
                    Dim J As Integer = 0
                    Dim msCriteria1 As String = ""

                    ' With DupProduct set to "N", every product already in the grid is kept out of
                    ' the help. Product ids come from the description cell tags. A list such as
                    ' "12,40," is built and its trailing comma cut to "12,40". The NOT IN clause
                    ' is added only when the list is non-empty, because "Not in ()" is not valid
                    ' SQL.
                    If DupProduct = "N" Then
                        ' The blank row kept at the bottom of the grid has a zero tag, so it adds
                        ' nothing to the list. Example: products 7 and 31 on rows 1 and 3, with
                        ' row 2 empty, give "7,31,".
                        For J = 1 To .MaxRows
                            .Row = J
                            .Col = COLProduct
                            ' Val makes a blank or non-numeric tag 0, so rows with no product are
                            ' left out of the list.
                            If Val(.CellTag) <> 0 Then
                                msCriteria1 = msCriteria1 & Val(.CellTag) & ","
                            End If
                        Next J
                        If Len(Trim(msCriteria1)) > 0 Then
                            msCriteria1 = Strings.Left(msCriteria1, Len(msCriteria1) - 1)
                            strwhereCondition = strwhereCondition & " And v.Product_Details_Id Not in (" & msCriteria1 & ")"
                        End If
                    End If
                    ' A new search object and a new result are made on each call. The result
                    ' carries arrays such as Product_Details_Id, ItemCode and Sales_Rate, and all
                    ' of them are read with the same index I, one entry per pick.
                    Dim clsSearch As New clsGblSearch
                    Dim typProducts As New clsGblSearch.ELMEVEX_ProductDetailsTypeMutli
                    ' The help is seeded with the text typed in the code cell of the row it was
                    ' opened on.
                    .Row = lngActRow
                    ' Only active products are offered. The clause goes after the NOT IN list, so
                    ' when that list is present the filter holds the exclusion first and the
                    ' active check second.
                    strwhereCondition = strwhereCondition & "and V.Active = 'Y'"

                    ' With this column and the row set just above, .Text and .CellTag now refer to
                    ' the code cell of lngActRow. That cell's text seeds the search, and its tag
                    ' decides whether catalogue help may open.
                    .Col = COLItemCode

                    ' Quotation picks are limited to this customer's quotations for the chosen
                    ' state, the export or local type set by the radio buttons, and the signed-in
                    ' company and branch. Users whose Auth_User is "N" see only quotations they
                    ' created.
                    If CBFromQuotation.Checked Then
                        ' Val turns each id into a number, so the ids go into the SQL as bare
                        ' numbers without quotes around them.
                        strwhereCondition = strwhereCondition & " and QH.Customer_Id=" & Val(TextBoxCustomerCode.Tag)
                        strwhereCondition = strwhereCondition & " and QH.StateId=" & Val(CmbState.SelectedValue)
                        If RbtExport.Checked Then
                            strwhereCondition = strwhereCondition & " and QH.QuoType='Export'"
                        Else
                            strwhereCondition = strwhereCondition & " and QH.QuoType='Local'"
                        End If

                        If gblUserDet.Auth_User = "N" Then
                            strwhereCondition = strwhereCondition & " and QH.Created_by=" & Val(gblUserId)
                        End If
                        ' Company and branch come from gblCompId and gblBranchId, so a quotation
                        ' raised in another branch of the same company is not offered here.
                        strwhereCondition = strwhereCondition & " and QH.Company_Id=" & Val(gblCompId)
                        strwhereCondition = strwhereCondition & " and QH.Branch_Id=" & Val(gblBranchId)
                        strwhereCondition = strwhereCondition & " and QH.Customer_Id=" & Val(TextBoxCustomerCode.Tag)
                        ' The typed code is trimmed before it seeds the search. The literal
                        ' "COLItemCode" goes in as the third argument, and the description path
                        ' passes "COLProduct" in its place.
                        typProducts = clsSearch.ELMEVEX_GetProductFromQuotationMultihelp(Trim(.Text), strwhereCondition, "COLItemCode")
                        If typProducts.Ret Then
                            ' The reference number is copied only when exactly one quotation
                            ' number comes back. With several, the field is left as it was.
                            If typProducts.Quotationno.Length = 1 Then
                                ' Only the first entry of RefNo is read. It fills the reference
                                ' box when the single-quotation test just above holds.
                                TextBoxRefNo.Text = typProducts.RefNo(0)
                            End If
                        End If
                    Else
                        ' A code cell tag that is not blank means the row already holds a product.
                        ' Catalogue help therefore opens only on a row whose code cell tag is
                        ' blank. Otherwise typProducts keeps its newly created value, and the fill
                        ' below runs only if its Ret is True.
                        If Trim(.CellTag) = "" Then
                            ' Catalogue help gets the same typed code and the same product filter,
                            ' without any of the quotation clauses.
                            typProducts = clsSearch.ELMEVEX_ProductDetailsMutliHelp(Trim(.Text), strwhereCondition, "COLItemCode")
                        End If
                    End If

                    ' When Ret is not True the grid is neither grown nor written. Only the
                    ' recalculation after this block still runs.
                    If typProducts.Ret = True Then
                        ' The grid grows by one row per pick, and the first pick overwrites the
                        ' active row. Example: active row 5 of 5 with three picks makes MaxRows 8.
                        ' Rows 5 to 7 are filled and row 8 stays blank for the next entry.
                        .MaxRows = .MaxRows + typProducts.Product_Details_Id.Length
                        ' lngActiveRw starts at the grid's active row and moves down one row per
                        ' pick, so the picks fill consecutive rows starting there.
                        Dim lngActiveRw As Long = .ActiveRow

                        ' strProdIds gathers every picked id, so the rate lookup runs once for the
                        ' whole batch rather than once per product.
                        Dim strProdIds As String
                        strProdIds = ""

                        ' The ids are joined with a leading comma that Mid(..., 2) drops. Example:
                        ' ",12,40" becomes "12,40", the form passed to Get_Quotation_Rate_UOM.
                        For Each strIds As String In typProducts.Product_Details_Id
                            strProdIds = strProdIds & "," & strIds
                        Next
                        strProdIds = Mid(strProdIds, 2)

                        Dim StrtProdRateUnitId As New DataSet
                        ' Catalogue picks take rate, quantity, discount and duty from
                        ' Get_Quotation_Rate_UOM. Quotation picks already carry these, so the
                        ' DataSet stays empty, with no tables, and is not read.
                        If CBFromQuotation.Checked = False Then
                            StrtProdRateUnitId = Get_Quotation_Rate_UOM(strProdIds)
                        End If

                        ' Cell tags in a filled row hold hidden values, not what the column title
                        ' suggests. The description tag holds the product id and the code tag
                        ' holds "P" or "S". The HSN tag holds ConQty and the unit tag a unit id.
                        ' The rate tag holds the unit id the rate belongs to, and the discount
                        ' amount and amount tags hold unit ids. The duty percent and discount
                        ' percent tags hold rate figures, the duty ledger tag an excise id, and
                        ' the CGST, SGST and IGST description tags tax ledger ids. This method
                        ' reads the description, code and amount tags back later, so moving one of
                        ' these values to another column changes what those reads see.
                        For I As Integer = 0 To typProducts.Product_Details_Id.Length - 1
                            ' The row is set again at the start of each pick. The steps below only
                            ' move the column, and the ledger cells written at the end of the
                            ' previous pick leave the cursor on a different column.
                            .Row = lngActiveRw
                            .Col = COLSel
                            ' Val(1) writes 1 into the selection column, so every row filled here
                            ' starts out with 1 in that column.
                            .Text = Val(1)
                            ' The code cell shows Product_Details_Code or ItemCode depending on
                            ' the setting, and the tag written after it is the same "P" in both
                            ' cases.
                            .Col = COLItemCode
                            ' ProductCodeRequired "Y" shows the product code; any other value
                            ' shows the item code.
                            If ProductCodeRequired = "Y" Then
                                .Text = Trim(typProducts.Product_Details_Code(I).ToString)

                            Else
                                .Text = Trim(typProducts.ItemCode(I).ToString)
                            End If
                            ' "P" marks the code cell as filled, which stops a second catalogue
                            ' lookup on this row. Unit help later changes it to "S" when the
                            ' secondary unit is chosen.
                            .CellTag = "P"
                            .Col = COLProduct
                            .Text = Trim(typProducts.Product_Details_Description(I).ToString)
                            ' The product id kept here is what the duplicate filter and the unit
                            ' help read back.
                            .CellTag = Val(typProducts.Product_Details_Id(I).ToString)
                            .Col = COLBRAND
                            ' Brand and category are shown together in one cell. Example: brand
                            ' "X" with category "Y" gives "X/Y", and a blank brand still keeps the
                            ' slash, giving "/Y".
                            .Text = Trim(typProducts.Brand(I).ToString) & "/" & Trim(typProducts.Category_Description(I).ToString)
                            .Col = COLHSNCODE
                            .Text = Trim(typProducts.P_HSNCode(I).ToString)
                            ' ConQty is kept in the HSN tag. The rate conversions below multiply
                            ' or divide by the same ConQty.
                            .CellTag = Val(typProducts.ConQty(I).ToString)
                            .Col = COLMRP

                            ' MRP is always shown to two decimals, whatever ThreedigitsReqinSales
                            ' holds. A blank or non-numeric value becomes 0 through Val and shows
                            ' as "0.00".
                            .Text = Format(Val(typProducts.mRP_Rate(I).ToString), "#0.00")
                            ' With UomHelpReq "Y" the unit is left blank for the user to choose,
                            ' and the tag starts at the secondary unit id. Otherwise the product's
                            ' primary unit and its id are shown.
                            If UomHelpReq = "Y" Then
                                .Col = COLUNIT
                                .Text = ""
                                ' The unit text is blank, but the tag already holds the secondary
                                ' unit id, so the row carries a unit id even before the user picks
                                ' a unit.
                                .CellTag = Val(typProducts.Snd_UOM(I).ToString)
                            Else
                                .Col = COLUNIT
                                .Text = Trim(typProducts.UOM_Description(I).ToString)
                                .CellTag = Val(typProducts.UOM_Id(I).ToString)
                            End If

                            If CBFromQuotation.Checked Then
                                .Col = COLRate
                                ' ThreedigitsReqinSales "Y" shows rates to three decimals. Only
                                ' the two-decimal branch switches the cell to a number type; the
                                ' three-decimal branch keeps the cell's current type.
                                If ThreedigitsReqinSales = "Y" Then
                                    ' "#0.000" always shows three decimals and at least one
                                    ' integer digit. Example: a rate of 5 shows as "5.000" and 0.5
                                    ' as "0.500".
                                    .Text = Format(Val(typProducts.Quotation_Rate(I).ToString), "#0.000")
                                Else
                                    ' "#0.00" gives two decimals with at least one integer digit,
                                    ' so a rate of 5 shows as "5.00".
                                    .Text = Format(Val(typProducts.Quotation_Rate(I).ToString), "#0.00")
                                    .CellType = CellTypeConstants.CellTypeNumber
                                End If
                                .CellTag = Val(typProducts.UOM_Id(I).ToString)
                                ' CelTagValRate is the quotation line's unit id, read back from
                                ' the tag just set, for the unit comparison below.
                                Dim CelTagValRate As Double = Val(.CellTag)
                                ' With QuotationQtyNeeded "Y", quantity, discount and other
                                ' description are left blank to be keyed in. Otherwise the
                                ' quotation's values are copied.
                                If QuotationQtyNeeded = "Y" Then
                                    .Col = COLQUANTITY
                                    .Text = ""

                                    ' The discount percent tag is reset to 0 along with its text,
                                    ' so no rate figure from an earlier product stays behind on a
                                    ' reused row.
                                    .Col = COLDisper
                                    .Text = ""
                                    .CellTag = 0
                                    .Col = COLOTHERDESC
                                    .Text = ""
                                Else
                                    .Col = COLQUANTITY
                                    ' Quantity is written as the number Val returns, with no fixed
                                    ' format. Example: 10 shows as "10" and 2.5 as "2.5".
                                    .Text = Val(typProducts.Quantity(I).ToString)

                                    .Col = COLDisper
                                    .Text = Val(typProducts.DisPer(I).ToString)
                                    ' The discount percent tag holds the quotation rate here, not
                                    ' a percentage. It is written only when the quotation
                                    ' quantities are copied.
                                    .CellTag = Val(typProducts.Quotation_Rate(I).ToString)
                                    .Col = COLOTHERDESC
                                    .Text = Trim(typProducts.OtherDesc(I).ToString)
                                End If

                                .Col = COLDisAmt
                                ' The discount amount text is copied from the quotation whichever
                                ' way QuotationQtyNeeded is set. Its tag takes the product's
                                ' secondary unit id.
                                .Text = Val(typProducts.DisAmt(I).ToString)
                                .CellTag = Val(typProducts.Snd_UOM(I).ToString)
                                ' CelTagValDisAmt is read straight back from the tag just written,
                                ' so the unit test below compares the rate's unit id with the
                                ' secondary unit id.
                                Dim CelTagValDisAmt As Double = Val(.CellTag)

                                .Col = COLDutyLedger
                                .Text = Trim(typProducts.DutyLedger(I).ToString)
                                ' The duty ledger cell shows the quotation's ledger name, and its
                                ' tag keeps the excise id.
                                .CellTag = Val(typProducts.ExciseId(I).ToString)


                                ' The quotation line's unit is compared with the product's
                                ' secondary unit. When they match, the duty percent tag gets rate
                                ' × ConQty; otherwise it gets the bare rate, both to two decimals.
                                ' Example: rate 10 with ConQty 12 gives "120.00" when the units
                                ' match and "10.00" when they differ.
                                If CelTagValRate = CelTagValDisAmt Then
                                    If QuotationQtyNeeded = "Y" Then
                                        .Col = COLDutyPer
                                        .Text = ""
                                        .CellTag = 0
                                    Else
                                        .Col = COLDutyPer
                                        .Text = Val(typProducts.DutyPer(I).ToString) 'Dec-24-2013
                                        .CellTag = Format(Val(typProducts.Quotation_Rate(I).ToString) * Val(typProducts.ConQty(I).ToString), "#0.00") 'Dec-24-2013
                                    End If

                                Else
                                    If QuotationQtyNeeded = "Y" Then
                                        .Col = COLDutyPer
                                        .Text = ""
                                        .CellTag = 0
                                    Else
                                        .Col = COLDutyPer
                                        .Text = Val(typProducts.DutyPer(I).ToString) 'Dec-24-2013
                                        .CellTag = Format(Val(typProducts.Quotation_Rate(I).ToString), "#0.00") 'Dec-24-2013
                                    End If

                                End If

                                ' GST percentages are shown as static text, so they cannot be
                                ' edited in the grid. A CGST or SGST ledger is looked up only for
                                ' a non-zero rate, so zero-rated products leave the ledger cells
                                ' as they were.
                                .Col = COLGSTPer
                                ' Gen_Roundoff_Format is used for all four tax percentages, so the
                                ' GST, CGST, SGST and IGST cells share one display format.
                                .Text = Format(Val(typProducts.Tax_Percentage(I).ToString), Gen_Roundoff_Format)
                                .CellType = CellTypeConstants.CellTypeStaticText

                                ' The CGST cell is written before its ledger is looked up. The
                                ' test below reads this cell's text back through Val, so a blank
                                ' or zero rate skips the lookup.
                                .Col = COLCGSTPer
                                .Text = Format(Val(typProducts.CGSTPer(I).ToString), Gen_Roundoff_Format)
                                Dim strCgstper As Single
                                strCgstper = Format(Val(typProducts.CGSTPer(I).ToString), Gen_Roundoff_Format)
                                .CellType = CellTypeConstants.CellTypeStaticText
                                If Val(.Text) <> 0 Then
                                    Dim foundrowsCGST() As DataRow
                                    ' If the XML carries no schema, TaxPer is read as text. The
                                    ' filter then compares it with the rate converted to Single
                                    ' and back to a string, so 9 is sought as '9' and 2.5 as
                                    ' '2.5'. A file holding '9.00' finds no row, and the decimal
                                    ' separator follows the current culture. A miss only shows
                                    ' "Records Not Found" and filling goes on, leaving that ledger
                                    ' cell as it was.
                                    foundrowsCGST = PRDs.Tables(0).Select(" TaxPer ='" & strCgstper & "' AND TaxCat = 'CGST' ")
                                    ' If several ledger rows share the same rate and category, the
                                    ' first row returned is the one used.
                                    If foundrowsCGST.Length > 0 Then
                                        .Col = COLCGSTDesc
                                        ' In the tax file, the Customer_Name and Customer_Id
                                        ' columns give the ledger's name and id. The name goes
                                        ' into the text and the id into the tag.
                                        .Text = Trim(foundrowsCGST(0).Item("Customer_Name"))
                                        .CellTag = Val(foundrowsCGST(0).Item("Customer_Id"))
                                    Else
                                        ' MsgBox waits until it is closed, and one message is
                                        ' shown for each ledger missing for each pick. Example:
                                        ' two picks whose CGST and SGST rates are both absent from
                                        ' the file show four messages in a row.
                                        MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                    End If

                                End If

                                ' SGST follows the same steps as CGST, using SGSTPer as the rate
                                ' and "SGST" as the category.
                                .Col = COLSGSTPer
                                .Text = Format(Val(typProducts.SGSTPer(I).ToString), Gen_Roundoff_Format)
                                Dim strSgstper As Single
                                strSgstper = Format(Val(typProducts.SGSTPer(I).ToString), Gen_Roundoff_Format)
                                .CellType = CellTypeConstants.CellTypeStaticText
                                If Val(.Text) <> 0 Then
                                    Dim foundrowsSGST() As DataRow
                                    foundrowsSGST = PRDs.Tables(0).Select(" TaxPer ='" & strSgstper & "' AND TaxCat = 'SGST' ")
                                    If foundrowsSGST.Length > 0 Then
                                        .Col = COLSGSTDesc
                                        .Text = Trim(foundrowsSGST(0).Item("Customer_Name"))
                                        .CellTag = Val(foundrowsSGST(0).Item("Customer_Id"))
                                    Else
                                        MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                    End If

                                End If

                                .Col = COLIGSTPer
                                .Text = Format(Val(typProducts.Tax_Percentage(I).ToString), Gen_Roundoff_Format) 'InterState
                                Dim strIGSTper As Single
                                strIGSTper = Format(Val(typProducts.Tax_Percentage(I).ToString), Gen_Roundoff_Format) 'InterState
                                .CellType = CellTypeConstants.CellTypeStaticText
                                If Val(.Text) <> 0 Then
                                    Dim foundrowsIGST() As DataRow
                                    ' IGST ledgers are looked up with the full tax rate, not a
                                    ' split one. Example: Tax_Percentage 18 with CGSTPer 9 looks
                                    ' for TaxPer "18" with TaxCat "IGST", while CGST looked for
                                    ' "9" with "CGST".
                                    foundrowsIGST = PRDs.Tables(0).Select(" TaxPer ='" & strIGSTper & "' AND TaxCat = 'IGST' ")
                                    If foundrowsIGST.Length > 0 Then
                                        .Col = COLIGSTDesc
                                        .Text = Trim(foundrowsIGST(0).Item("Customer_Name"))
                                        .CellTag = Val(foundrowsIGST(0).Item("Customer_Id"))
                                    Else
                                        MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                    End If

                                End If
                            Else
                                ' Flg records whether a rate row was found for this pick. It
                                ' starts False, so every case with missing data ends in the
                                ' catalogue fallback further down.
                                Dim Flg As Boolean
                                Flg = False

                                ' Each guard falls back to the catalogue sales rate (Flg stays
                                ' False) when the lookup returned no tables, no rows, or no row
                                ' for this product.
                                If StrtProdRateUnitId IsNot Nothing Then
                                    If StrtProdRateUnitId.Tables.Count > 0 Then
                                        If StrtProdRateUnitId.Tables(0).Rows.Count > 0 Then

                                            ' Val followed by the String assignment normalises the
                                            ' id. Example: "0012" becomes "12" before it goes into
                                            ' the filter.
                                            Dim strProdId As String = Val(typProducts.Product_Details_Id(I).ToString)
                                            ' Only the first matching row is used if the lookup
                                            ' returns several for one product.
                                            Dim FondRows() As DataRow = StrtProdRateUnitId.Tables(0).Select("Product_Details_Id='" & strProdId & "'")
                                            ' A non-zero Length counts as True here.
                                            If FondRows.Length Then
                                                .Col = COLRate
                                                If ThreedigitsReqinSales = "Y" Then
                                                    .Text = Format(Val(FondRows(0).Item("Rate")), "#0.000")
                                                Else
                                                    .Text = Format(Val(FondRows(0).Item("Rate")), "#0.00")
                                                    .CellType = CellTypeConstants.CellTypeNumber
                                                End If
                                                .Col = COLMRP

                                                ' The MRP from the rate row replaces the catalogue
                                                ' MRP written earlier in this same pick.
                                                .Text = Format(Val(FondRows(0).Item("MRP_Rate")), "#0.00")

                                                ' With quantity to be keyed in, the excise id in the
                                                ' duty ledger tag is reset to 0 as well. Otherwise
                                                ' the duty percent comes from ExcisePer and the tag
                                                ' from ExciseId.
                                                If QuotationQtyNeeded = "Y" Then
                                                    .Col = COLQUANTITY
                                                    .Text = ""

                                                    .Col = COLDisper
                                                    .Text = ""


                                                    .Col = COLDutyPer
                                                    .Text = ""
                                                    .Col = COLDutyLedger
                                                    .CellTag = 0
                                                    .Col = COLOTHERDESC
                                                    .Text = ""

                                                Else
                                                    .Col = COLQUANTITY
                                                    ' Quantity, discount and duty come from the rate
                                                    ' row's Quantity, DisPer and ExcisePer columns. A
                                                    ' DBNull gives an empty string through ToString,
                                                    ' which Val turns into 0.
                                                    .Text = Val(FondRows(0).Item("Quantity").ToString)

                                                    .Col = COLDisper
                                                    .Text = Val(FondRows(0).Item("DisPer").ToString)

                                                    .Col = COLDutyPer
                                                    .Text = Val(FondRows(0).Item("ExcisePer").ToString)
                                                    .Col = COLDutyLedger
                                                    .CellTag = Val(FondRows(0).Item("ExciseId").ToString)
                                                    .Col = COLOTHERDESC
                                                    .Text = Trim(FondRows(0).Item("OtherDesc"))
                                                End If
                                                .Col = COLRate
                                                ' The rate tag takes the row's PriUOM_Id and the
                                                ' discount amount tag takes its uom_id, and the two
                                                ' are compared just below.
                                                .CellTag = Val(FondRows(0).Item("PriUOM_Id").ToString)
                                                Dim CelTagValRate As Double = Val(.CellTag)

                                                .Col = COLDisAmt
                                                .CellTag = Val(FondRows(0).Item("uom_id").ToString)
                                                Dim CelTagValDisAmt As Double = Val(.CellTag)


                                                ' Same unit comparison for catalogue picks, and the
                                                ' discount percent tag is set as well. Equal units
                                                ' give rate × ConQty and the rate itself; different
                                                ' units give the rate and rate ÷ ConQty. Example:
                                                ' rate 12 with ConQty 12 gives 144.00 and 12, or
                                                ' 12.00 and 1.
                                                If CelTagValRate = CelTagValDisAmt Then
                                                    .Col = COLDutyPer
                                                    .CellTag = Format(Val(FondRows(0).Item("Rate")) * Val(FondRows(0).Item("ConQty").ToString), "#0.00")
                                                    .Col = COLDisper
                                                    .CellTag = Val(FondRows(0).Item("Rate"))
                                                Else

                                                    .Col = COLDutyPer
                                                    .CellTag = Format((Val(FondRows(0).Item("Rate"))), "#0.00")
                                                    .Col = COLDisper
                                                    ' Val turns a blank ConQty into 0, and Double
                                                    ' division by 0 gives Infinity rather than raising
                                                    ' an error.
                                                    .CellTag = (Val(FondRows(0).Item("Rate"))) / (Val(FondRows(0).Item("ConQty").ToString))

                                                End If
                                                ' Flg is set only after the rate and its tags have
                                                ' been written, so the fallback below never
                                                ' overwrites a rate that was found.
                                                Flg = True
                                            Else
                                                Flg = False
                                            End If

                                        End If
                                    End If
                                End If

                                ' No rate row was found for this product, so the catalogue
                                ' Sales_Rate is used. Here the duty percent tag gets Sales_Rate ÷
                                ' ConQty and the discount percent tag gets the rate itself.
                                ' Example: 120 with ConQty 12 gives "10.00" and "120.00".
                                If Flg = False Then
                                    .Col = COLRate
                                    If ThreedigitsReqinSales = "Y" Then
                                        .Text = Format(Val(typProducts.Sales_Rate(I).ToString), "#0.000")
                                    Else
                                        .Text = Format(Val(typProducts.Sales_Rate(I).ToString), "#0.00")
                                        .CellType = CellTypeConstants.CellTypeNumber
                                    End If
                                    ' In the fallback, the rate tag and the discount amount tag
                                    ' both get the product's UOM_Id, so the two tags hold the same
                                    ' unit id.
                                    .CellTag = Val(typProducts.UOM_Id(I).ToString)
                                    .Col = COLOTHERDESC
                                    .Text = Trim(typProducts.OtherDesc(I).ToString)
                                    .Col = COLDutyPer
                                    .CellTag = Format(Val(typProducts.Sales_Rate(I).ToString) / Val(typProducts.ConQty(I).ToString), "#0.00")
                                    .Col = COLDisper
                                    .CellTag = Format(Val(typProducts.Sales_Rate(I).ToString), "#0.00")
                                    .Col = COLDisAmt
                                    .CellTag = Val(typProducts.UOM_Id(I).ToString)
                                End If

                                ' The secondary unit id kept here is what the unit help compares
                                ' against to set the code tag to "S" or "P".
                                .Col = COLAMOUNT
                                ' Only the catalogue branch writes this tag. A quotation pick
                                ' leaves the amount tag as it was, and the unit help then compares
                                ' against that older value.
                                .CellTag = Val(typProducts.Snd_UOM(I).ToString)

                                .Col = COLGSTPer
                                .Text = Format(Val(typProducts.Tax_Percentage(I).ToString), Gen_Roundoff_Format)
                                .CellType = CellTypeConstants.CellTypeStaticText

                                .Col = COLCGSTPer
                                .Text = Format(Val(typProducts.CGSTPer(I).ToString), Gen_Roundoff_Format)
                                Dim strCgstper As Single
                                strCgstper = Format(Val(typProducts.CGSTPer(I).ToString), Gen_Roundoff_Format)
                                .CellType = CellTypeConstants.CellTypeStaticText
                                If Val(.Text) <> 0 Then
                                    Dim foundrowsCGST() As DataRow
                                    foundrowsCGST = PRDs.Tables(0).Select(" TaxPer ='" & strCgstper & "' AND TaxCat = 'CGST' ")
                                    If foundrowsCGST.Length > 0 Then
                                        .Col = COLCGSTDesc
                                        .Text = Trim(foundrowsCGST(0).Item("Customer_Name"))
                                        .CellTag = Val(foundrowsCGST(0).Item("Customer_Id"))
                                    Else
                                        MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                    End If

                                End If

                                .Col = COLSGSTPer
                                .Text = Format(Val(typProducts.SGSTPer(I).ToString), Gen_Roundoff_Format)
                                Dim strSgstper As Single
                                strSgstper = Format(Val(typProducts.SGSTPer(I).ToString), Gen_Roundoff_Format)
                                .CellType = CellTypeConstants.CellTypeStaticText
                                If Val(.Text) <> 0 Then
                                    Dim foundrowsSGST() As DataRow
                                    foundrowsSGST = PRDs.Tables(0).Select(" TaxPer ='" & strSgstper & "' AND TaxCat = 'SGST' ")
                                    If foundrowsSGST.Length > 0 Then
                                        .Col = COLSGSTDesc
                                        .Text = Trim(foundrowsSGST(0).Item("Customer_Name"))
                                        .CellTag = Val(foundrowsSGST(0).Item("Customer_Id"))
                                    Else
                                        MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                    End If

                                End If

                                .Col = COLIGSTPer
                                .Text = Format(Val(typProducts.Tax_Percentage(I).ToString), Gen_Roundoff_Format) 'InterState
                                Dim strIGSTper As Single
                                strIGSTper = Format(Val(typProducts.Tax_Percentage(I).ToString), Gen_Roundoff_Format) 'InterState
                                .CellType = CellTypeConstants.CellTypeStaticText
                                If Val(.Text) <> 0 Then
                                    Dim foundrowsIGST() As DataRow
                                    foundrowsIGST = PRDs.Tables(0).Select(" TaxPer ='" & strIGSTper & "' AND TaxCat = 'IGST' ")
                                    If foundrowsIGST.Length > 0 Then
                                        .Col = COLIGSTDesc
                                        .Text = Trim(foundrowsIGST(0).Item("Customer_Name"))
                                        .CellTag = Val(foundrowsIGST(0).Item("Customer_Id"))
                                    Else
                                        MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                    End If

                                End If
                            End If

                            ' Users whose gblAuth_User is not "Y" get the rate as right-aligned
                            ' static text, so they cannot change it. The "Y" branch leaves the
                            ' cell type as set above.
                            If gblAuth_User = "Y" Then
                                .Row = lngActiveRw
                                .Col = COLRate
                            Else
                                .Row = lngActiveRw
                                .Col = COLRate
                                .CellType = CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                            End If
                            ' lngActiveRw moves on for every pick, even when some cells were left
                            ' unfilled, so each pick takes a row of its own.
                            lngActiveRw = lngActiveRw + 1
                        Next
                    End If
                    ' Dropping the references ends this branch. The grid keeps the values that
                    ' were already copied into its cells.
                    clsSearch = Nothing
                    typProducts = Nothing

                    ' Recalculation runs for the active row only. Rows filled below it by this
                    ' call are not passed to GridCalculationRows here.
                    GridCalculationRows(GridDetails.ActiveRow)

                ' Help keyed by description has three paths. A row that came from a delivery
                ' challan gets no help, an empty row gets a fresh multi-pick, and a row that
                ' already holds a product gets a re-pick that keeps that product in place.
                Case COLProduct

                    ' The challan tag is read from the active row here, not from lngActRow.
                    .Row = .ActiveRow
                    .Col = COLDCNo
                    ' A non-zero challan tag means the row came from a delivery challan. Only rows
                    ' whose challan tag is 0 get product help here; other rows reach only the
                    ' recalculation after this block.
                    Select Case Val(.CellTag)
                        ' Val returns a number, and the Case value "0" is converted to 0 for the
                        ' test, so a blank challan tag also matches.
                        Case "0"
                            .Col = COLProduct
                            ' An empty description tag means the row has no product yet, so this
                            ' is a fresh multi-pick. A row that already holds a product goes to
                            ' the re-pick branch further down.
                            If Val(.CellTag) = 0 Then
                                ' The filter is started afresh with a leading space, because
                                ' nothing has been added to it yet on this path.
                                strwhereCondition = " and V.Active = 'Y'"
                                If DupProduct = "N" Then
                                    For I As Integer = 1 To .MaxRows
                                        .Row = I
                                        .Col = COLProduct
                                        If Val(.CellTag) <> 0 Then
                                            strSupplierIds = strSupplierIds & Val(.CellTag) & ","

                                        End If
                                    Next I
                                    ' After the loop, the filter is set to the active-only clause
                                    ' again so that the NOT IN list follows it directly.
                                    strwhereCondition = " and V.Active = 'Y'"

                                    If Len(Trim(strSupplierIds)) > 0 Then
                                        strSupplierIds = Strings.Left(strSupplierIds, Len(strSupplierIds) - 1)
                                        strwhereCondition = strwhereCondition & " And v.Product_Details_Id Not in (" & strSupplierIds & ")"

                                    End If
                                End If

                                Dim clsSearch As New clsGblSearch
                                Dim typProducts As New clsGblSearch.ELMEVEX_ProductDetailsTypeMutli
                                ' The column is still the description cell at this point, so .Text
                                ' below seeds the search with the description typed on lngActRow.
                                .Row = lngActRow
                                ' The quotation filters are the same as on the item code path,
                                ' except that the customer clause is added only once.
                                If CBFromQuotation.Checked Then
                                    strwhereCondition = strwhereCondition & " and QH.Customer_Id=" & Val(TextBoxCustomerCode.Tag)
                                    strwhereCondition = strwhereCondition & " and QH.StateId=" & Val(CmbState.SelectedValue)
                                    If RbtExport.Checked Then
                                        strwhereCondition = strwhereCondition & " and QH.QuoType='Export'"
                                    Else
                                        strwhereCondition = strwhereCondition & " and QH.QuoType='Local'"
                                    End If

                                    If gblUserDet.Auth_User = "N" Then
                                        strwhereCondition = strwhereCondition & " and QH.Created_by=" & Val(gblUserId)
                                    End If
                                    strwhereCondition = strwhereCondition & " and QH.Company_Id=" & Val(gblCompId)
                                    strwhereCondition = strwhereCondition & " and QH.Branch_Id=" & Val(gblBranchId)

                                    ' "COLProduct" is passed where the item code path passes
                                    ' "COLItemCode", together with the typed description.
                                    typProducts = clsSearch.ELMEVEX_GetProductFromQuotationMultihelp(Trim(.Text), strwhereCondition, "COLProduct")
                                    If typProducts.Ret Then
                                        If typProducts.Quotationno.Length = 1 Then
                                            TextBoxRefNo.Text = typProducts.RefNo(0)
                                        End If
                                    End If
                                Else
                                    .Col = COLProduct
                                    If Val(.CellTag) = 0 Then
                                        typProducts = clsSearch.ELMEVEX_ProductDetailsMutliHelp(Trim(.Text), strwhereCondition, "COLProduct")
                                    End If
                                End If
                                ' On this path the grid grows and the rate lookup runs before Ret
                                ' is checked. Ret is tested inside the loop, once for each pick,
                                ' instead.
                                .MaxRows = .MaxRows + typProducts.Product_Details_Id.Length
                                Dim lngActiveRw As Long = .ActiveRow

                                Dim strProdIds As String
                                strProdIds = ""

                                For Each strIds As String In typProducts.Product_Details_Id
                                    strProdIds = strProdIds & "," & strIds
                                Next
                                strProdIds = Mid(strProdIds, 2)

                                Dim StrtProdRateUnitId As New DataSet
                                If CBFromQuotation.Checked = False Then
                                    StrtProdRateUnitId = Get_Quotation_Rate_UOM(strProdIds)
                                End If

                                For I As Integer = 0 To typProducts.Product_Details_Id.Length - 1
                                    ' When Ret is not True, no cell is written and lngActiveRw
                                    ' does not move, so nothing is filled for any pick.
                                    If typProducts.Ret = True Then
                                        .Row = lngActiveRw
                                        .Col = COLSel
                                        .Text = Val(1)
                                        ' Column 2 gets the category name and id on this path.
                                        .Col = COLCategory
                                        .Text = Trim(typProducts.Category_Description(I).ToString)
                                        .CellTag = Val(typProducts.Category_Id(I).ToString)
                                        .Col = COLItemCode
                                        If ProductCodeRequired = "Y" Then
                                            .Text = Trim(typProducts.Product_Details_Code(I).ToString)

                                        Else
                                            .Text = Trim(typProducts.ItemCode(I).ToString)
                                        End If
                                        .CellTag = "P"
                                        .Col = COLProduct
                                        .Text = Trim(typProducts.Product_Details_Description(I).ToString)
                                        ' As on the item code path, the product id goes into the
                                        ' description tag, which the empty-row test above and the
                                        ' duplicate filter both read.
                                        .CellTag = Val(typProducts.Product_Details_Id(I).ToString)
                                        .Col = COLBRAND
                                        .Text = Trim(typProducts.Brand(I).ToString) & "/" & Trim(typProducts.Category_Description(I).ToString)
                                        .Col = COLHSNCODE
                                        .Text = Trim(typProducts.P_HSNCode(I).ToString)
                                        .CellTag = Val(typProducts.ConQty(I).ToString)
                                        .Col = COLMRP

                                        .Text = Format(Val(typProducts.mRP_Rate(I).ToString), "#0.00")
                                        If UomHelpReq = "Y" Then
                                            .Col = COLUNIT
                                            .Text = ""
                                            .CellTag = Val(typProducts.Snd_UOM(I).ToString)
                                        Else
                                            .Col = COLUNIT
                                            .Text = Trim(typProducts.UOM_Description(I).ToString)
                                            .CellTag = Val(typProducts.UOM_Id(I).ToString)
                                        End If

                                        ' Quotation picks on this path fill the same cells as on
                                        ' the item code path, and they also set the discount
                                        ' percent tag from the quotation rate.
                                        If CBFromQuotation.Checked Then
                                            .Col = COLRate
                                            If ThreedigitsReqinSales = "Y" Then
                                                .Text = Format(Val(typProducts.Quotation_Rate(I).ToString), "#0.000")
                                            Else
                                                .Text = Format(Val(typProducts.Quotation_Rate(I).ToString), "#0.00")
                                                .CellType = CellTypeConstants.CellTypeNumber
                                            End If
                                            .CellTag = Val(typProducts.UOM_Id(I).ToString)
                                            Dim CelTagValRate As Double = Val(.CellTag)
                                            If QuotationQtyNeeded = "Y" Then
                                                .Col = COLQUANTITY
                                                .Text = ""

                                                .Col = COLDisper
                                                .Text = ""
                                                .CellTag = 0
                                                .Col = COLOTHERDESC
                                                .Text = ""
                                            Else
                                                .Col = COLQUANTITY
                                                .Text = Val(typProducts.Quantity(I).ToString)

                                                .Col = COLDisper
                                                .Text = Val(typProducts.DisPer(I).ToString)
                                                .CellTag = Val(typProducts.Quotation_Rate(I).ToString)
                                                .Col = COLOTHERDESC
                                                .Text = Trim(typProducts.OtherDesc(I).ToString)
                                            End If

                                            .Col = COLDisAmt
                                            .Text = Val(typProducts.DisAmt(I).ToString)
                                            .CellTag = Val(typProducts.Snd_UOM(I).ToString) 'Dec-24-2013
                                            Dim CelTagValDisAmt As Double = Val(.CellTag)

                                            .Col = COLDutyLedger
                                            .Text = Trim(typProducts.DutyLedger(I).ToString)
                                            .CellTag = Val(typProducts.ExciseId(I).ToString)

                                            If CelTagValRate = CelTagValDisAmt Then
                                                If QuotationQtyNeeded = "Y" Then
                                                    .Col = COLDutyPer
                                                    .Text = ""
                                                    .CellTag = 0
                                                Else
                                                    .Col = COLDutyPer
                                                    .Text = Val(typProducts.DutyPer(I).ToString) 'Dec-24-2013
                                                    .CellTag = Format(Val(typProducts.Quotation_Rate(I).ToString) * Val(typProducts.ConQty(I).ToString), "#0.00") 'Dec-24-2013
                                                End If


                                                ' On this path the discount percent tag also gets
                                                ' the quotation rate, or rate ÷ ConQty when the
                                                ' units differ. Example: rate 12 with ConQty 12
                                                ' gives 12 or 1.
                                                .Col = COLDisper
                                                .CellTag = Val(typProducts.Quotation_Rate(I).ToString)
                                            Else
                                                If QuotationQtyNeeded = "Y" Then
                                                    .Col = COLDutyPer
                                                    .Text = ""
                                                    .CellTag = 0
                                                Else
                                                    .Col = COLDutyPer
                                                    .Text = Val(typProducts.DutyPer(I).ToString) 'Dec-24-2013
                                                    .CellTag = Format(Val(typProducts.Quotation_Rate(I).ToString), "#0.00") 'Dec-24-2013
                                                End If

                                                .Col = COLDisper
                                                ' Unlike the duty tag, this quotient is stored
                                                ' without formatting. Example: rate 10 with ConQty 3
                                                ' keeps 3.333… in the tag.
                                                .CellTag = (Val(typProducts.Quotation_Rate(I).ToString)) / (Val(typProducts.ConQty(I).ToString))
                                            End If

                                            .Col = COLGSTPer
                                            .Text = Format(Val(typProducts.Tax_Percentage(I).ToString), Gen_Roundoff_Format)
                                            .CellType = CellTypeConstants.CellTypeStaticText
                                            .Col = COLCGSTPer
                                            .Text = Format(Val(typProducts.CGSTPer(I).ToString), Gen_Roundoff_Format)
                                            Dim strCgstper As Single
                                            strCgstper = Format(Val(typProducts.CGSTPer(I).ToString), Gen_Roundoff_Format)
                                            .CellType = CellTypeConstants.CellTypeStaticText
                                            If Val(.Text) <> 0 Then
                                                Dim foundrowsCGST() As DataRow
                                                foundrowsCGST = PRDs.Tables(0).Select(" TaxPer ='" & strCgstper & "' AND TaxCat = 'CGST' ")
                                                If foundrowsCGST.Length > 0 Then
                                                    .Col = COLCGSTDesc
                                                    .Text = Trim(foundrowsCGST(0).Item("Customer_Name"))
                                                    .CellTag = Val(foundrowsCGST(0).Item("Customer_Id"))
                                                Else
                                                    MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                                End If

                                            End If

                                            .Col = COLSGSTPer
                                            .Text = Format(Val(typProducts.SGSTPer(I).ToString), Gen_Roundoff_Format)
                                            Dim strSgstper As Single
                                            strSgstper = Format(Val(typProducts.SGSTPer(I).ToString), Gen_Roundoff_Format)
                                            .CellType = CellTypeConstants.CellTypeStaticText
                                            If Val(.Text) <> 0 Then
                                                Dim foundrowsSGST() As DataRow
                                                foundrowsSGST = PRDs.Tables(0).Select(" TaxPer ='" & strSgstper & "' AND TaxCat = 'SGST' ")
                                                If foundrowsSGST.Length > 0 Then
                                                    .Col = COLSGSTDesc
                                                    .Text = Trim(foundrowsSGST(0).Item("Customer_Name"))
                                                    .CellTag = Val(foundrowsSGST(0).Item("Customer_Id"))
                                                Else
                                                    MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                                End If

                                            End If

                                            .Col = COLIGSTPer
                                            .Text = Format(Val(typProducts.Tax_Percentage(I).ToString), Gen_Roundoff_Format) 'InterState
                                            Dim strIGSTper As Single
                                            strIGSTper = Format(Val(typProducts.Tax_Percentage(I).ToString), Gen_Roundoff_Format) 'InterState
                                            .CellType = CellTypeConstants.CellTypeStaticText
                                            If Val(.Text) <> 0 Then
                                                Dim foundrowsIGST() As DataRow
                                                foundrowsIGST = PRDs.Tables(0).Select(" TaxPer ='" & strIGSTper & "' AND TaxCat = 'IGST' ")
                                                If foundrowsIGST.Length > 0 Then
                                                    .Col = COLIGSTDesc
                                                    .Text = Trim(foundrowsIGST(0).Item("Customer_Name"))
                                                    .CellTag = Val(foundrowsIGST(0).Item("Customer_Id"))
                                                Else
                                                    MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                                End If

                                            End If
                                        Else
                                            ' Catalogue picks here go through the same rate
                                            ' lookup, fallback and tax ledger steps as on the item
                                            ' code path.
                                            Dim Flg As Boolean
                                            Flg = False

                                            If StrtProdRateUnitId IsNot Nothing Then
                                                If StrtProdRateUnitId.Tables.Count > 0 Then
                                                    If StrtProdRateUnitId.Tables(0).Rows.Count > 0 Then

                                                        Dim foundRows() As DataRow
                                                        Dim strProdId As String = Val(typProducts.Product_Details_Id(I).ToString)
                                                        foundRows = StrtProdRateUnitId.Tables(0).Select("Product_Details_Id='" & strProdId & "'")
                                                        If foundRows.Length Then
                                                            .Col = COLRate
                                                            If ThreedigitsReqinSales = "Y" Then
                                                                .Text = Format(Val(foundRows(0).Item("Rate")), "#0.000")
                                                            Else
                                                                .Text = Format(Val(foundRows(0).Item("Rate")), "#0.00")
                                                                .CellType = CellTypeConstants.CellTypeNumber
                                                            End If
                                                            .Col = COLMRP

                                                            .Text = Format(Val(foundRows(0).Item("MRP_Rate")), "#0.00")

                                                            If QuotationQtyNeeded = "Y" Then
                                                                .Col = COLQUANTITY
                                                                .Text = ""

                                                                .Col = COLDisper
                                                                .Text = ""


                                                                .Col = COLDutyPer
                                                                .Text = ""
                                                                .Col = COLDutyLedger
                                                                .CellTag = 0
                                                                .Col = COLOTHERDESC
                                                                .Text = ""

                                                            Else
                                                                .Col = COLQUANTITY
                                                                .Text = Val(foundRows(0).Item("Quantity").ToString)

                                                                .Col = COLDisper
                                                                .Text = Val(foundRows(0).Item("DisPer").ToString)

                                                                .Col = COLDutyPer
                                                                .Text = Val(foundRows(0).Item("ExcisePer").ToString)
                                                                .Col = COLDutyLedger
                                                                .CellTag = Val(foundRows(0).Item("ExciseId").ToString)
                                                                .Col = COLOTHERDESC
                                                                .Text = Trim(foundRows(0).Item("OtherDesc"))
                                                            End If

                                                            .Col = COLRate
                                                            ' When no column name matches exactly, a DataRow
                                                            ' looks the name up without regard to case, so
                                                            ' "PRIuom_id" reaches the same column as "PriUOM_Id"
                                                            ' on the item code path.
                                                            .CellTag = Val(foundRows(0).Item("PRIuom_id").ToString)
                                                            Dim CelTagValRate As Double = Val(.CellTag)

                                                            .Col = COLDisAmt
                                                            .CellTag = Val(foundRows(0).Item("uom_id").ToString)
                                                            Dim CelTagValDisAmt As Double = Val(.CellTag)


                                                            If CelTagValRate = CelTagValDisAmt Then
                                                                .Col = COLDutyPer
                                                                .CellTag = Format(Val(foundRows(0).Item("Rate")) * Val(foundRows(0).Item("ConQty").ToString), "#0.00")
                                                                .Col = COLDisper
                                                                .CellTag = Val(foundRows(0).Item("Rate"))
                                                            Else

                                                                .Col = COLDutyPer
                                                                .CellTag = Format((Val(foundRows(0).Item("Rate"))), "#0.00")
                                                                .Col = COLDisper
                                                                .CellTag = (Val(foundRows(0).Item("Rate"))) / (Val(foundRows(0).Item("ConQty").ToString))


                                                            End If
                                                            Flg = True
                                                        Else
                                                            Flg = False
                                                        End If

                                                    End If
                                                End If
                                            End If

                                            If Flg = False Then
                                                .Col = COLRate
                                                If ThreedigitsReqinSales = "Y" Then
                                                    .Text = Format(Val(typProducts.Sales_Rate(I).ToString), "#0.000")
                                                Else
                                                    .Text = Format(Val(typProducts.Sales_Rate(I).ToString), "#0.00")
                                                    .CellType = CellTypeConstants.CellTypeNumber
                                                End If

                                                .CellTag = Val(typProducts.UOM_Id(I).ToString)
                                                .Col = COLOTHERDESC
                                                .Text = Trim(typProducts.OtherDesc(I).ToString)
                                                .Col = COLDutyPer
                                                .CellTag = Format(Val(typProducts.Sales_Rate(I).ToString) / Val(typProducts.ConQty(I).ToString), "#0.00")
                                                .Col = COLDisper
                                                .CellTag = Format(Val(typProducts.Sales_Rate(I).ToString), "#0.00")
                                                .Col = COLDisAmt
                                                .CellTag = Val(typProducts.UOM_Id(I).ToString)
                                            End If

                                            ' As on the item code path, only catalogue picks write
                                            ' the amount tag, and quotation picks leave it as it
                                            ' was.
                                            .Col = COLAMOUNT
                                            .CellTag = Val(typProducts.Snd_UOM(I).ToString)

                                            .Col = COLGSTPer
                                            .Text = Format(Val(typProducts.Tax_Percentage(I).ToString), Gen_Roundoff_Format)
                                            .CellType = CellTypeConstants.CellTypeStaticText

                                            .Col = COLCGSTPer
                                            .Text = Format(Val(typProducts.CGSTPer(I).ToString), Gen_Roundoff_Format)
                                            Dim strCgstper As Single
                                            strCgstper = Format(Val(typProducts.CGSTPer(I).ToString), Gen_Roundoff_Format)
                                            .CellType = CellTypeConstants.CellTypeStaticText
                                            If Val(.Text) <> 0 Then
                                                Dim foundrowsCGST() As DataRow
                                                foundrowsCGST = PRDs.Tables(0).Select(" TaxPer ='" & strCgstper & "' AND TaxCat = 'CGST' ")

                                                If foundrowsCGST.Length > 0 Then
                                                    .Col = COLCGSTDesc
                                                    .Text = Trim(foundrowsCGST(0).Item("Customer_Name"))
                                                    .CellTag = Val(foundrowsCGST(0).Item("Customer_Id"))
                                                Else
                                                    MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                                End If

                                            End If

                                            .Col = COLSGSTPer
                                            .Text = Format(Val(typProducts.SGSTPer(I).ToString), Gen_Roundoff_Format)
                                            Dim strSgstper As Single
                                            strSgstper = Format(Val(typProducts.SGSTPer(I).ToString), Gen_Roundoff_Format)
                                            .CellType = CellTypeConstants.CellTypeStaticText
                                            If Val(.Text) <> 0 Then
                                                Dim foundrowsSGST() As DataRow
                                                foundrowsSGST = PRDs.Tables(0).Select(" TaxPer ='" & strSgstper & "' AND TaxCat = 'SGST' ")

                                                If foundrowsSGST.Length > 0 Then
                                                    .Col = COLSGSTDesc
                                                    .Text = Trim(foundrowsSGST(0).Item("Customer_Name"))
                                                    .CellTag = Val(foundrowsSGST(0).Item("Customer_Id"))
                                                Else
                                                    MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                                End If

                                            End If

                                            .Col = COLIGSTPer
                                            .Text = Format(Val(typProducts.Tax_Percentage(I).ToString), Gen_Roundoff_Format) 'InterState
                                            Dim strIGSTper As Single
                                            strIGSTper = Format(Val(typProducts.Tax_Percentage(I).ToString), Gen_Roundoff_Format) 'InterState
                                            .CellType = CellTypeConstants.CellTypeStaticText
                                            If Val(.Text) <> 0 Then
                                                Dim foundrowsIGST() As DataRow
                                                foundrowsIGST = PRDs.Tables(0).Select(" TaxPer ='" & strIGSTper & "' AND TaxCat = 'IGST' ")
                                                If foundrowsIGST.Length > 0 Then
                                                    .Col = COLIGSTDesc
                                                    .Text = Trim(foundrowsIGST(0).Item("Customer_Name"))
                                                    .CellTag = Val(foundrowsIGST(0).Item("Customer_Id"))
                                                Else
                                                    MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                                End If

                                            End If
                                        End If
                                        ' The row counter moves only inside the Ret test, so a row
                                        ' is used only for a pick that was actually filled.
                                        lngActiveRw = lngActiveRw + 1
                                    End If

                                Next
                                clsSearch = Nothing
                                typProducts = Nothing
                            Else
                                ' A row that already holds a product lands here. Its challan tag
                                ' is checked once more on the active row before the re-pick goes
                                ' ahead.
                                .Row = .ActiveRow
                                .Col = COLDCNo
                                Select Case Val(.CellTag)
                                    Case "0"
                                        .Row = .ActiveRow
                                        .Col = COLProduct
                                        ' strSINo keeps the product id already on the active row,
                                        ' so the re-pick can recognise it among the picks.
                                        strSINo = Val(.CellTag)

                                        .Row = .ActiveRow
                                        .Col = COLProduct
                                        ' The ledger names are cleared so the GST ledgers for the
                                        ' new choice are looked up afresh.
                                        .Col = COLCGSTDesc
                                        .Text = ""
                                        .Col = COLSGSTDesc
                                        .Text = ""
                                        .Col = COLIGSTDesc
                                        .Text = ""

                                        ' The filter is still empty here, so it begins with the
                                        ' active-product clause, followed by any exclusion list.
                                        strwhereCondition = strwhereCondition & " and V.Active = 'Y'"
                                        If DupProduct = "N" Then
                                            .Col = COLProduct
                                            .Row = .ActiveRow
                                            ' Products on other rows are barred, but the active
                                            ' row's own product stays on offer. It can then be
                                            ' picked again while more products are added.
                                            strFullReceivedId = Val(.CellTag)

                                            For I As Integer = 1 To .MaxRows
                                                .Row = I
                                                .Col = COLProduct
                                                ' VB's And evaluates both sides. Because the test
                                                ' compares product ids rather than rows, any other
                                                ' row holding the same product as the active row is
                                                ' also left off the exclusion list.
                                                If Val(.CellTag) <> 0 And Val(.CellTag) <> strFullReceivedId Then
                                                    strSupplierIds = strSupplierIds & Val(.CellTag) & ","

                                                End If
                                            Next I
                                            If Len(Trim(strSupplierIds)) > 0 Then
                                                strSupplierIds = Strings.Left(strSupplierIds, Len(strSupplierIds) - 1)
                                                strwhereCondition = strwhereCondition & " And V.Product_Details_Id Not in (" & strSupplierIds & ")"

                                            End If
                                        End If

                                        Dim clsSearch As New clsGblSearch
                                        Dim typProducts As New clsGblSearch.ELMEVEX_ProductDetailsTypeMutli
                                        .Row = lngActRow

                                        If CBFromQuotation.Checked Then
                                            strwhereCondition = strwhereCondition & " and QH.Customer_Id=" & Val(TextBoxCustomerCode.Tag)
                                            strwhereCondition = strwhereCondition & " and QH.StateId=" & Val(CmbState.SelectedValue)
                                            If RbtExport.Checked Then
                                                strwhereCondition = strwhereCondition & " and QH.QuoType='Export'"
                                            Else
                                                strwhereCondition = strwhereCondition & " and QH.QuoType='Local'"
                                            End If

                                            If gblUserDet.Auth_User = "N" Then
                                                strwhereCondition = strwhereCondition & " and QH.Created_by=" & Val(gblUserId)
                                            End If
                                            strwhereCondition = strwhereCondition & " and QH.Company_Id=" & Val(gblCompId)
                                            strwhereCondition = strwhereCondition & " and QH.Branch_Id=" & Val(gblBranchId)


                                            ' The quotation re-pick sends the same quotation
                                            ' clauses as the empty-row path.
                                            typProducts = clsSearch.ELMEVEX_GetProductFromQuotationMultihelp(Trim(.Text), strwhereCondition, "COLProduct")
                                            If typProducts.Ret Then
                                                If typProducts.Quotationno.Length = 1 Then
                                                    TextBoxRefNo.Text = typProducts.RefNo(0)
                                                End If
                                            End If
                                        Else
                                            .Col = COLProduct
                                            ' Unlike the empty-row path, the help here opens even
                                            ' though the row already has a product.
                                            typProducts = clsSearch.ELMEVEX_ProductDetailsMutliHelp(Trim(.Text), strwhereCondition, "COLProduct")

                                        End If

                                        If typProducts.Ret = True Then
                                            ' The grid grows by the full number of picks,
                                            ' including the row's own product, which takes no new
                                            ' row. Example: row 5 of 5 holds X and the picks are
                                            ' A, X, B. MaxRows becomes 8, rows 5 to 7 are used and
                                            ' row 8 stays blank.
                                            .MaxRows = .MaxRows + typProducts.Product_Details_Id.Length
                                            Dim lngActiveRw As Long = .ActiveRow

                                            Dim strProdIds As String
                                            strProdIds = ""

                                            For Each strIds As String In typProducts.Product_Details_Id
                                                strProdIds = strProdIds & "," & strIds
                                            Next
                                            strProdIds = Mid(strProdIds, 2)

                                            Dim StrtProdRateUnitId As New DataSet
                                            If CBFromQuotation.Checked = False Then
                                                StrtProdRateUnitId = Get_Quotation_Rate_UOM(strProdIds)
                                            End If

                                            ' FoundRow is set to 1 when the row's current product
                                            ' is among the picks. This decides below whether the
                                            ' active row is kept or overwritten.
                                            Dim RowCount As Integer = 0
                                            Dim FoundRow As Integer = 0

                                            For Each strIds As String In typProducts.Product_Details_Id
                                                ' Each picked id is compared with Val(strSINo) as a
                                                ' number, so the text "12" and the number 12 match.
                                                If typProducts.Product_Details_Id(RowCount) = Val(strSINo) Then
                                                    FoundRow = 1
                                                End If
                                                RowCount = RowCount + 1
                                            Next


                                            For I As Integer = 0 To typProducts.Product_Details_Id.Length - 1
                                                ' The product already on the row only has its
                                                ' description refreshed. Its quantity, rate and
                                                ' other cells stay as entered, and no new row is
                                                ' used for it.
                                                If typProducts.Product_Details_Id(I) = Val(strSINo) Then
                                                    ' The refresh writes to .ActiveRow directly, not to
                                                    ' lngActiveRw. It therefore lands on the row the
                                                    ' help was opened on, wherever the product stood
                                                    ' among the picks.
                                                    .Row = .ActiveRow
                                                    .Col = COLProduct
                                                    .Text = Trim(typProducts.Product_Details_Description(I).ToString)
                                                Else

                                                    ' When the row's own product was picked, the first
                                                    ' other pick starts one row lower so it does not
                                                    ' overwrite the active row. The flag is then cleared
                                                    ' so later picks simply follow on. Example: row 5
                                                    ' holds X and the picks are A, X, B. A goes to row
                                                    ' 6, X only refreshes row 5, and B goes to row 7. If
                                                    ' X is not among the picks, A overwrites row 5.
                                                    If FoundRow = 1 Then
                                                        lngActiveRw = lngActiveRw + 1
                                                        FoundRow = 0
                                                    Else
                                                        lngActiveRw = lngActiveRw
                                                    End If

                                                    ' Each new pick goes to lngActiveRw. When the row's
                                                    ' own product was not picked, the first pick
                                                    ' overwrites the active row, as on the other paths.
                                                    .Row = lngActiveRw
                                                    .Col = COLSel
                                                    .Text = Val(1)
                                                    .Col = COLCategory
                                                    .Text = Trim(typProducts.Category_Description(I).ToString)
                                                    .CellTag = Val(typProducts.Category_Id(I).ToString)
                                                    .Col = COLItemCode
                                                    If ProductCodeRequired = "Y" Then
                                                        .Text = Trim(typProducts.Product_Details_Code(I).ToString)

                                                    Else
                                                        .Text = Trim(typProducts.ItemCode(I).ToString)
                                                    End If
                                                    .CellTag = "P"
                                                    .Col = COLProduct
                                                    .Text = Trim(typProducts.Product_Details_Description(I).ToString)
                                                    .CellTag = Val(typProducts.Product_Details_Id(I).ToString)

                                                    ' CelTagId holds the pick's id as a number. Each
                                                    ' field below compares it with strSINo to decide
                                                    ' whether to overwrite that field.
                                                    Dim CelTagId = Val(typProducts.Product_Details_Id(I).ToString)
                                                    .Col = COLBRAND
                                                    .Text = Trim(typProducts.Brand(I).ToString) & "/" & Trim(typProducts.Category_Description(I).ToString)
                                                    .Col = COLHSNCODE
                                                    .Text = Trim(typProducts.P_HSNCode(I).ToString)
                                                    .CellTag = Val(typProducts.ConQty(I).ToString)
                                                    If UomHelpReq = "Y" Then
                                                        .Col = COLUNIT
                                                        .Text = ""
                                                        .CellTag = Val(typProducts.Snd_UOM(I).ToString)
                                                    Else
                                                        .Col = COLUNIT
                                                        .Text = Trim(typProducts.UOM_Description(I).ToString)
                                                        .CellTag = Val(typProducts.UOM_Id(I).ToString)
                                                    End If
                                                    ' Each field below is overwritten whenever the pick
                                                    ' differs from the row's previous product.
                                                    If QuotationQtyNeeded = "Y" Then
                                                        .Col = COLQUANTITY
                                                        If CelTagId <> strSINo Then
                                                            .Text = ""
                                                        ElseIf Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                            .Text = ""
                                                        End If
                                                        .Col = COLOTHERDESC
                                                        If CelTagId <> strSINo Then
                                                            .Text = ""
                                                        ElseIf Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                            .Text = ""
                                                        End If
                                                    Else
                                                        .Col = COLQUANTITY
                                                        If CelTagId <> strSINo Then
                                                            .Text = Val(typProducts.Quantity(I).ToString)
                                                        ElseIf Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                            .Text = Val(typProducts.Quantity(I).ToString)
                                                        End If


                                                        .Col = COLOTHERDESC
                                                        If CelTagId <> strSINo Then
                                                            .Text = Trim(typProducts.OtherDesc(I).ToString)
                                                        ElseIf Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                            .Text = Trim(typProducts.OtherDesc(I).ToString)
                                                        End If
                                                    End If

                                                    .Col = COLMRP

                                                    If CelTagId <> strSINo Then
                                                        ' MRP is written here from the search result. On
                                                        ' this path it is not replaced from the rate row for
                                                        ' catalogue picks, as it is on the other paths.
                                                        .Text = Format(Val(typProducts.mRP_Rate(I).ToString), "#0.00")
                                                    ElseIf Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                        .Text = Format(Val(typProducts.mRP_Rate(I).ToString), "#0.00")
                                                    End If

                                                    If QuotationQtyNeeded = "Y" Then
                                                        .Col = COLDisper
                                                        If CelTagId <> strSINo Then
                                                            .Text = ""
                                                            .CellTag = 0
                                                        ElseIf Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                            .Text = ""
                                                            .CellTag = 0
                                                        End If

                                                    Else
                                                        .Col = COLDisper
                                                        If CelTagId <> strSINo Then
                                                            .Text = Val(typProducts.DisPer(I).ToString)
                                                            .CellTag = Val(typProducts.Quotation_Rate(I).ToString)
                                                        ElseIf Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                            .Text = Val(typProducts.DisPer(I).ToString)
                                                            .CellTag = Val(typProducts.Quotation_Rate(I).ToString)
                                                        End If

                                                    End If

                                                    ' For quotation picks, the duty tag gets the excise
                                                    ' id at this point, and the quotation block further
                                                    ' down sets it again.
                                                    If CBFromQuotation.Checked Then
                                                        If QuotationQtyNeeded = "Y" Then
                                                            .Col = COLDutyPer
                                                            If CelTagId <> strSINo Then
                                                                .Text = ""
                                                                .CellTag = 0
                                                            ElseIf Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                                .Text = ""
                                                                .CellTag = 0
                                                            End If
                                                        Else
                                                            .Col = COLDutyPer
                                                            If CelTagId <> strSINo Then
                                                                .Text = Val(typProducts.DutyPer(I).ToString)  'Dec-24-2013
                                                                .CellTag = Val(typProducts.ExciseId(I).ToString) ' Dec-24-2013
                                                            ElseIf Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                                .Text = Val(typProducts.DutyPer(I).ToString)  'Dec-24-2013
                                                                .CellTag = Val(typProducts.ExciseId(I).ToString) ' Dec-24-2013
                                                            End If

                                                        End If
                                                    Else
                                                        If QuotationQtyNeeded = "Y" Then
                                                            .Col = COLDutyPer
                                                            If CelTagId <> strSINo Then
                                                                .Text = ""
                                                                .CellTag = 0
                                                            ElseIf Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                                .Text = ""
                                                                .CellTag = 0
                                                            End If
                                                        Else
                                                            ' Catalogue picks take their duty from ExcisePer and
                                                            ' ExciseId in the search result. The rate lookup
                                                            ' below replaces both when it finds a row for the
                                                            ' product.
                                                            .Col = COLDutyPer
                                                            If CelTagId <> strSINo Then
                                                                .Text = Val(typProducts.ExcisePer(I).ToString)
                                                                .CellTag = Val(typProducts.ExciseId(I).ToString)
                                                            ElseIf Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                                .Text = Val(typProducts.ExcisePer(I).ToString)
                                                                .CellTag = Val(typProducts.ExciseId(I).ToString)
                                                            End If
                                                        End If
                                                    End If

                                                    .Col = COLRate
                                                    If CelTagId <> strSINo Then
                                                        ' The rate is first written as the bare Val of
                                                        ' Sales_Rate, with no fixed decimals. The later
                                                        ' blocks format it when a quotation rate or a rate
                                                        ' row applies.
                                                        .Text = Val(typProducts.Sales_Rate(I).ToString)
                                                    ElseIf Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                        .Text = Val(typProducts.Sales_Rate(I).ToString)
                                                    End If

                                                    ' For quotation picks this block sets quantity,
                                                    ' discount, duty, rate and ledgers again from the
                                                    ' quotation. It replaces what the lines just above
                                                    ' wrote.
                                                    If CBFromQuotation.Checked Then
                                                        If QuotationQtyNeeded = "Y" Then
                                                            .Col = COLQUANTITY
                                                            .Text = ""
                                                            .Col = COLDisper
                                                            .Text = ""
                                                            .Col = COLDutyLedger
                                                            .CellTag = 0
                                                            .Col = COLDutyPer
                                                            .Text = ""
                                                            .CellTag = 0
                                                        Else
                                                            .Col = COLQUANTITY
                                                            .Text = Val(typProducts.Quantity(I).ToString)
                                                            .Col = COLDisper
                                                            .Text = Val(typProducts.DisPer(I).ToString)
                                                            .CellTag = Val(typProducts.Quotation_Rate(I).ToString)
                                                            .Col = COLDutyLedger
                                                            .CellTag = Format(Val(typProducts.Quotation_Rate(I).ToString) / Val(typProducts.ConQty(I).ToString), "#0.00")
                                                            .Col = COLDutyPer
                                                            .Text = Val(typProducts.DutyPer(I).ToString)
                                                            .CellTag = Val(typProducts.ExciseId(I).ToString)
                                                        End If

                                                        .Col = COLRate
                                                        If ThreedigitsReqinSales = "Y" Then
                                                            .Text = Format(Val(typProducts.Quotation_Rate(I).ToString), "#0.000")
                                                        Else
                                                            .Text = Format(Val(typProducts.Quotation_Rate(I).ToString), "#0.00")
                                                            .CellType = CellTypeConstants.CellTypeNumber
                                                        End If
                                                        .CellTag = Val(typProducts.UOM_Id(I).ToString)
                                                        Dim CelTagValRate As Double = Val(.CellTag)
                                                        .Col = COLDisAmt
                                                        .Text = Val(typProducts.DisAmt(I).ToString)
                                                        .CellTag = Val(typProducts.Snd_UOM(I).ToString) 'Dec-24-2013
                                                        Dim CelTagValDisAmt As Double = Val(.CellTag)

                                                        .Col = COLDutyLedger
                                                        .Text = Trim(typProducts.DutyLedger(I).ToString)
                                                        .CellTag = Val(typProducts.ExciseId(I).ToString)

                                                        ' With quantity to be keyed in, duty and discount
                                                        ' are blanked whichever unit the rate uses.
                                                        If QuotationQtyNeeded = "Y" Then
                                                            If CelTagValRate = CelTagValDisAmt Then
                                                                .Col = COLDutyPer
                                                                .Text = ""
                                                                .CellTag = 0

                                                                .Col = COLDisper
                                                                .Text = ""
                                                                .CellTag = 0
                                                            Else
                                                                .Col = COLDutyPer
                                                                .Text = ""
                                                                .CellTag = 0

                                                                .Col = COLDisper
                                                                .Text = ""
                                                                .CellTag = 0
                                                            End If
                                                        Else
                                                            ' Otherwise the same unit comparison as in the code
                                                            ' path applies: rate × ConQty and the rate when the
                                                            ' units match, and the rate and rate ÷ ConQty when
                                                            ' they differ.
                                                            If CelTagValRate = CelTagValDisAmt Then
                                                                .Col = COLDutyPer
                                                                .Text = Val(typProducts.DutyPer(I).ToString)
                                                                .CellTag = Format(Val(typProducts.Quotation_Rate(I).ToString) * Val(typProducts.ConQty(I).ToString), "#0.00") 'Dec-24-2013

                                                                .Col = COLDisper
                                                                .Text = Val(typProducts.DisPer(I).ToString)
                                                                .CellTag = Val(typProducts.Quotation_Rate(I).ToString) ' Dec-24-2013
                                                            Else
                                                                .Col = COLDutyPer
                                                                .Text = Val(typProducts.DutyPer(I).ToString)
                                                                .CellTag = Format(Val(typProducts.Quotation_Rate(I).ToString), "#0.00") 'Dec-24-2013

                                                                .Col = COLDisper
                                                                .Text = Val(typProducts.DisPer(I).ToString)
                                                                .CellTag = (Val(typProducts.Quotation_Rate(I).ToString)) / (Val(typProducts.ConQty(I).ToString)) ' Dec-24-2013
                                                            End If
                                                        End If

                                                        ' Tax percentages and ledgers are filled here for
                                                        ' quotation picks. Catalogue picks get the same
                                                        ' steps after the rate lookup.
                                                        .Col = COLGSTPer
                                                        .Text = Format(Val(typProducts.Tax_Percentage(I).ToString), Gen_Roundoff_Format)
                                                        .CellType = CellTypeConstants.CellTypeStaticText
                                                        .Col = COLCGSTPer
                                                        .Text = Format(Val(typProducts.CGSTPer(I).ToString), Gen_Roundoff_Format)
                                                        Dim strCgstper As Single
                                                        strCgstper = Format(Val(typProducts.CGSTPer(I).ToString), Gen_Roundoff_Format)
                                                        .CellType = CellTypeConstants.CellTypeStaticText
                                                        If Val(.Text) <> 0 Then
                                                            Dim foundrowsCGST() As DataRow
                                                            foundrowsCGST = PRDs.Tables(0).Select(" TaxPer ='" & strCgstper & "' AND TaxCat = 'CGST' ")
                                                            If foundrowsCGST.Length > 0 Then
                                                                .Col = COLCGSTDesc
                                                                .Text = Trim(foundrowsCGST(0).Item("Customer_Name"))
                                                                .CellTag = Val(foundrowsCGST(0).Item("Customer_Id"))
                                                            Else
                                                                MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                                            End If

                                                        End If

                                                        .Col = COLSGSTPer
                                                        .Text = Format(Val(typProducts.SGSTPer(I).ToString), Gen_Roundoff_Format)
                                                        Dim strSgstper As Single
                                                        strSgstper = Format(Val(typProducts.SGSTPer(I).ToString), Gen_Roundoff_Format)
                                                        .CellType = CellTypeConstants.CellTypeStaticText
                                                        If Val(.Text) <> 0 Then
                                                            Dim foundrowsSGST() As DataRow
                                                            foundrowsSGST = PRDs.Tables(0).Select(" TaxPer ='" & strSgstper & "' AND TaxCat = 'SGST' ")
                                                            If foundrowsSGST.Length > 0 Then
                                                                .Col = COLSGSTDesc
                                                                .Text = Trim(foundrowsSGST(0).Item("Customer_Name"))
                                                                .CellTag = Val(foundrowsSGST(0).Item("Customer_Id"))
                                                            Else
                                                                MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                                            End If

                                                        End If

                                                        .Col = COLIGSTPer
                                                        .Text = Format(Val(typProducts.Tax_Percentage(I).ToString), Gen_Roundoff_Format) 'InterState
                                                        Dim strIGSTper As Single
                                                        strIGSTper = Format(Val(typProducts.Tax_Percentage(I).ToString), Gen_Roundoff_Format) 'InterState
                                                        .CellType = CellTypeConstants.CellTypeStaticText
                                                        If Val(.Text) <> 0 Then
                                                            Dim foundrowsIGST() As DataRow
                                                            foundrowsIGST = PRDs.Tables(0).Select(" TaxPer ='" & strIGSTper & "' AND TaxCat = 'IGST' ")
                                                            If foundrowsIGST.Length > 0 Then
                                                                .Col = COLIGSTDesc
                                                                .Text = Trim(foundrowsIGST(0).Item("Customer_Name"))
                                                                .CellTag = Val(foundrowsIGST(0).Item("Customer_Id"))
                                                            Else
                                                                MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                                            End If

                                                        End If

                                                    Else
                                                        ' Unlike the other two paths, there is no Flg here.
                                                        ' When the lookup returned no tables at all, nothing
                                                        ' in this block runs, and the plain Sales_Rate
                                                        ' written above stays without its rate tags.
                                                        If StrtProdRateUnitId IsNot Nothing Then
                                                            If StrtProdRateUnitId.Tables.Count > 0 Then
                                                                If StrtProdRateUnitId.Tables(0).Rows.Count > 0 Then

                                                                    Dim foundRows() As DataRow
                                                                    Dim strProdId As String = Val(typProducts.Product_Details_Id(I).ToString)
                                                                    foundRows = StrtProdRateUnitId.Tables(0).Select("Product_Details_Id='" & strProdId & "'")
                                                                    ' When the table has rows but none for this product,
                                                                    ' the Sales_Rate written above stays as plain Val
                                                                    ' text, and the rate-related tags are not set.
                                                                    If foundRows.Length Then
                                                                        .Col = COLRate
                                                                        If ThreedigitsReqinSales = "Y" Then
                                                                            .Text = Format(Val(foundRows(0).Item("Rate")), "#0.000")
                                                                        Else
                                                                            .Text = Format(Val(foundRows(0).Item("Rate")), "#0.00")
                                                                            .CellType = CellTypeConstants.CellTypeNumber
                                                                        End If

                                                                        ' With quantity to be keyed in, the duty tag is
                                                                        ' reset to 0 here. The duty ledger tag is not
                                                                        ' written anywhere on this catalogue re-pick path.
                                                                        If QuotationQtyNeeded = "Y" Then
                                                                            .Col = COLQUANTITY
                                                                            .Text = ""

                                                                            .Col = COLDisper
                                                                            .Text = ""


                                                                            .Col = COLDutyPer
                                                                            .Text = ""
                                                                            .CellTag = 0
                                                                            .Col = COLOTHERDESC
                                                                            .Text = ""

                                                                        Else
                                                                            .Col = COLQUANTITY
                                                                            .Text = Val(foundRows(0).Item("Quantity").ToString)

                                                                            .Col = COLDisper
                                                                            .Text = Val(foundRows(0).Item("DisPer").ToString)

                                                                            .Col = COLDutyPer
                                                                            .Text = Val(foundRows(0).Item("ExcisePer").ToString)
                                                                            .CellTag = Val(foundRows(0).Item("ExciseId").ToString)
                                                                            .Col = COLOTHERDESC
                                                                            ' OtherDesc follows the same overwrite rule as the
                                                                            ' other fields, keyed on CelTagId.
                                                                            If CelTagId <> strSINo Then
                                                                                .Text = Trim(foundRows(0).Item("OtherDesc"))
                                                                            ElseIf Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                                                .Text = Trim(foundRows(0).Item("OtherDesc"))
                                                                            End If

                                                                        End If

                                                                        .Col = COLRate
                                                                        .CellTag = Val(foundRows(0).Item("PRIuom_id").ToString)
                                                                        Dim CelTagValRate As Double = Val(.CellTag)

                                                                        .Col = COLDisAmt
                                                                        .CellTag = Val(foundRows(0).Item("uom_id").ToString)
                                                                        Dim CelTagValDisAmt As Double = Val(.CellTag)


                                                                        If CelTagValRate = CelTagValDisAmt Then
                                                                            .Col = COLDutyPer
                                                                            .CellTag = Format(Val(foundRows(0).Item("Rate")) * Val(foundRows(0).Item("ConQty").ToString), "#0.00")
                                                                            .Col = COLDisper
                                                                            .CellTag = (Val(foundRows(0).Item("Rate")))

                                                                        Else

                                                                            .Col = COLDutyPer
                                                                            .CellTag = Format((Val(foundRows(0).Item("Rate"))), "#0.00")
                                                                            .Col = COLDisper
                                                                            .CellTag = (Val(foundRows(0).Item("Rate"))) / (Val(foundRows(0).Item("ConQty").ToString))

                                                                        End If
                                                                    End If
                                                                Else
                                                                    ' The lookup table came back empty, so the catalogue
                                                                    ' sales rate and its derived tags are used, as in
                                                                    ' the other paths.
                                                                    .Col = COLRate
                                                                    If ThreedigitsReqinSales = "Y" Then
                                                                        .Text = Format(Val(typProducts.Sales_Rate(I).ToString), "#0.000")
                                                                    Else
                                                                        .Text = Format(Val(typProducts.Sales_Rate(I).ToString), "#0.00")
                                                                        .CellType = CellTypeConstants.CellTypeNumber
                                                                    End If

                                                                    .CellTag = Val(typProducts.UOM_Id(I).ToString)
                                                                    .Col = COLDutyPer
                                                                    .CellTag = Format(Val(typProducts.Sales_Rate(I).ToString) / Val(typProducts.ConQty(I).ToString), "#0.00")
                                                                    .Col = COLDisper
                                                                    .CellTag = Format(Val(typProducts.Sales_Rate(I).ToString), "#0.00")
                                                                    .Col = COLDisAmt
                                                                    .CellTag = Val(typProducts.UOM_Id(I).ToString)
                                                                    .Col = COLOTHERDESC
                                                                    .Text = Trim(typProducts.OtherDesc(I).ToString)
                                                                End If
                                                            End If
                                                        End If

                                                        ' Here too only catalogue picks write the secondary
                                                        ' unit id into the amount tag.
                                                        .Col = COLAMOUNT
                                                        .CellTag = Val(typProducts.Snd_UOM(I).ToString)

                                                        .Col = COLGSTPer
                                                        .Text = Format(Val(typProducts.Tax_Percentage(I).ToString), Gen_Roundoff_Format)
                                                        .CellType = CellTypeConstants.CellTypeStaticText

                                                        .Col = COLCGSTPer
                                                        .Text = Format(Val(typProducts.CGSTPer(I).ToString), Gen_Roundoff_Format)
                                                        Dim strCgstper As Single
                                                        strCgstper = Format(Val(typProducts.CGSTPer(I).ToString), Gen_Roundoff_Format)
                                                        .CellType = CellTypeConstants.CellTypeStaticText
                                                        If Val(.Text) <> 0 Then
                                                            Dim foundrowsCGST() As DataRow
                                                            foundrowsCGST = PRDs.Tables(0).Select(" TaxPer ='" & strCgstper & "' AND TaxCat = 'CGST' ")
                                                            If foundrowsCGST.Length > 0 Then
                                                                .Col = COLCGSTDesc
                                                                .Text = Trim(foundrowsCGST(0).Item("Customer_Name"))
                                                                .CellTag = Val(foundrowsCGST(0).Item("Customer_Id"))
                                                            Else
                                                                MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                                            End If

                                                        End If

                                                        .Col = COLSGSTPer
                                                        .Text = Format(Val(typProducts.SGSTPer(I).ToString), Gen_Roundoff_Format)
                                                        Dim strSgstper As Single
                                                        strSgstper = Format(Val(typProducts.SGSTPer(I).ToString), Gen_Roundoff_Format)
                                                        .CellType = CellTypeConstants.CellTypeStaticText
                                                        If Val(.Text) <> 0 Then
                                                            Dim foundrowsSGST() As DataRow
                                                            foundrowsSGST = PRDs.Tables(0).Select(" TaxPer ='" & strSgstper & "' AND TaxCat = 'SGST' ")
                                                            If foundrowsSGST.Length > 0 Then
                                                                .Col = COLSGSTDesc
                                                                .Text = Trim(foundrowsSGST(0).Item("Customer_Name"))
                                                                .CellTag = Val(foundrowsSGST(0).Item("Customer_Id"))
                                                            Else
                                                                MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                                            End If

                                                        End If

                                                        .Col = COLIGSTPer
                                                        .Text = Format(Val(typProducts.Tax_Percentage(I).ToString), Gen_Roundoff_Format) 'InterState
                                                        Dim strIGSTper As Single
                                                        strIGSTper = Format(Val(typProducts.Tax_Percentage(I).ToString), Gen_Roundoff_Format) 'InterState
                                                        .CellType = CellTypeConstants.CellTypeStaticText
                                                        If Val(.Text) <> 0 Then
                                                            Dim foundrowsIGST() As DataRow
                                                            foundrowsIGST = PRDs.Tables(0).Select(" TaxPer ='" & strIGSTper & "' AND TaxCat = 'IGST' ")
                                                            If foundrowsIGST.Length > 0 Then
                                                                .Col = COLIGSTDesc
                                                                .Text = Trim(foundrowsIGST(0).Item("Customer_Name"))
                                                                .CellTag = Val(foundrowsIGST(0).Item("Customer_Id"))
                                                            Else
                                                                MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                                            End If

                                                        End If
                                                    End If

                                                    ' The counter moves only for picks written to a row.
                                                    ' The refreshed product does not use a row, so later
                                                    ' picks are not pushed down by it.
                                                    lngActiveRw = lngActiveRw + 1
                                                End If
                                            Next
                                        End If
                                        clsSearch = Nothing
                                        typProducts = Nothing
                                End Select
                            End If
                    End Select

                    ' The active row is recalculated whichever description path ran, including a
                    ' row that came from a challan and got no help.
                    GridCalculationRows(GridDetails.ActiveRow)

                ' Unit help lists units for the row, writes the chosen unit's description and id
                ' into the unit cell, and then marks the code tag as primary or secondary.
                Case COLUNIT


                    Dim clsSearch As New clsGblSearch
                    Dim typProducts As New clsGblSearch.ELMEVEX_UOMType
                    Dim strUOM As String = ""
                    .Row = lngActRow
                    .Col = COLAMOUNT
                    ' Short holds only -32768 to 32767, so a tag value outside that range raises
                    ' an overflow when it is converted here.
                    Dim CelAmt As Short = Val(.CellTag)
                    .Col = COLRate
                    Dim CelRate As Short = Val(.CellTag)
                    ' The product id is taken from the active row, while the other reads in this
                    ' branch use lngActRow.
                    .Row = .ActiveRow
                    .Col = COLProduct
                    ' The units offered are limited to those Get_Product_UOM returns for the row's
                    ' product. With no product, or an empty answer, there is no limit.
                    If Val(.CellTag) <> 0 Then strUOM = Get_Product_UOM(Val(.CellTag))
                    If strUOM <> "" Then
                        ' The filter is assigned, not appended, so only the unit list is sent.
                        ' Get_Product_UOM's result must be ids joined by commas. Example: "3,4"
                        ' gives " and UOM_Id in (3,4)".
                        strwhereCondition = " and UOM_Id in (" & strUOM & ")"
                    End If

                    .Row = lngActRow
                    .Col = COLUNIT
                    ' Only the F10 path passes that limit; the help button lists every unit.
                    If UOM = "F1" Then  'If the help button is clicked
                        typProducts = clsSearch.ELMEVEX_UOMHelp(Trim(.Text), "")
                    Else  'If F10 is pressed
                        ' Any value of UOM other than "F1" reaches this branch, not only the one
                        ' sent for F10.
                        typProducts = clsSearch.ELMEVEX_UOMHelp(Trim(.Text), strwhereCondition)
                    End If
                    If typProducts.Ret = True Then
                        .Row = lngActRow
                        .Col = COLUNIT
                        .Text = Trim(typProducts.UOM_Description)
                        ' The tag keeps the chosen id as trimmed text rather than as a number.
                        .CellTag = Trim(typProducts.UOM_Id)
                        ' The row is recalculated only when a unit was actually chosen.
                        GridCalculationRows(lngActRow)
                    End If
                    ' The code tag becomes "S" when the unit now in the cell equals the secondary
                    ' unit kept in the amount tag, and "P" otherwise. Example: secondary unit id 4
                    ' with unit 4 chosen gives "S". If the help returns nothing, the unit already
                    ' in the cell is compared instead.
                    If CelAmt = .CellTag Then
                        .Col = COLItemCode
                        .CellTag = "S"
                    Else
                        .Col = COLItemCode
                        .CellTag = "P"
                    End If
                ' Challan help builds two filters. strwhereCondition limits what the search window
                ' lists, and strDCWhereCondition selects the chosen challans' lines for loading.
                Case COLDCNo
                    'Based upon the customer id the pending delivery challans are listed for selection

                    strwhereCondition = strwhereCondition & " and DCH.Warehouse_Id= " & Val(TxtWarehouse.Tag)
                    ' Challans are limited to the chosen warehouse, company and branch, and
                    ' cancelled ones are excluded. The customer filter is added only when a
                    ' customer is picked, so without one every customer's challans are listed.
                    strwhereCondition = strwhereCondition & " and DCH.Company_Id = " & Val(gblCompDet.CompanyId)
                    ' The company id comes from gblCompDet.CompanyId here, not from gblCompId as
                    ' in the quotation filters, and the branch column is CBranch_Id.
                    strwhereCondition = strwhereCondition & " and DCH.CBranch_Id = " & Val(gblBranchId)
                    If Val(TextBoxCustomerCode.Tag) <> 0 Then
                        strwhereCondition = strwhereCondition & " and DCH.Customer_Id = " & Val(TextBoxCustomerCode.Tag)
                    End If

                    strwhereCondition = strwhereCondition & " and DCH.Cancellation = 'N'"

                    ' Challan detail ids already in the grid, taken from the challan cell tags,
                    ' are collected to keep those lines out of the help.
                    For I As Integer = 1 To .MaxRows
                        .Row = I
                        .Col = COLDCNo
                        ' Challan detail ids are read from the challan tags, and a zero tag means
                        ' the row was not loaded from a challan.
                        If Val(.CellTag) <> 0 Then
                            strSupplierIds = strSupplierIds & Val(.CellTag) & ","

                        End If
                    Next I
                    ' Both New and Edit always require Invoice_Raised = 'N'. For a new document,
                    ' PF_Inv_Raised = 'N' is added only when the grid already holds challan
                    ' lines.
                    If Optype = "New" Then
                        If Len(Trim(strSupplierIds)) > 0 Then
                            strSupplierIds = Strings.Left(strSupplierIds, Len(strSupplierIds) - 1)
                            strwhereCondition = strwhereCondition & " And DCD.Delivery_Chellan_Detail_Id Not in (" & strSupplierIds & ")"
                            strwhereCondition = strwhereCondition & "and Invoice_Raised = 'N'"
                            strwhereCondition = strwhereCondition & "and PF_Inv_Raised = 'N'"
                            ' DCPendingForPIRequired "N" also hides challans that already have a
                            ' sales invoice; "Y" lets them through.
                            If DCPendingForPIRequired = "N" Then
                                strwhereCondition = strwhereCondition & "and SI_Raised = 'N'"
                            End If
                        Else
                            ' When the grid holds no challan lines yet, no NOT IN clause is added,
                            ' and this search filter does not test PF_Inv_Raised. The filter built
                            ' for Retrive_New below still does.
                            strwhereCondition = strwhereCondition & "and Invoice_Raised = 'N'"
                            If DCPendingForPIRequired = "N" Then
                                strwhereCondition = strwhereCondition & "and SI_Raised = 'N'"
                            End If
                        End If
                    ElseIf Optype = "Edit" Then
                        If Len(Trim(strSupplierIds)) > 0 Then
                            strSupplierIds = Strings.Left(strSupplierIds, Len(strSupplierIds) - 1)
                            strwhereCondition = strwhereCondition & " And DCD.Delivery_Chellan_Detail_Id Not in (" & strSupplierIds & ")"
                            strwhereCondition = strwhereCondition & "and Invoice_Raised = 'N'"
                            If DCPendingForPIRequired = "N" Then
                                strwhereCondition = strwhereCondition & "and SI_Raised = 'N'"
                            End If
                        Else
                            strwhereCondition = strwhereCondition & "and Invoice_Raised = 'N'"
                            If DCPendingForPIRequired = "N" Then
                                strwhereCondition = strwhereCondition & "and SI_Raised = 'N'"
                            End If

                        End If
                    End If

                    ' Only challans of the matching delivery type are offered, 'L' for local or
                    ' 'E' for export. With neither button checked there is no such filter.
                    If RbtLocal.Checked Then
                        strwhereCondition = strwhereCondition & "and DeliveryType = 'L'"
                    ElseIf RbtExport.Checked Then
                        strwhereCondition = strwhereCondition & "and DeliveryType = 'E'"
                    End If

                    ' InvoiceType "R" always adds a Type filter. Any other type adds it only when
                    ' WithODC is "Y". Example: type "X" with WithODC "N" lists challans of every
                    ' Type.
                    If InvoiceType = "R" Then
                        strwhereCondition = strwhereCondition & " and Type = '" & InvoiceType & "'"
                    Else
                        If WithODC = "Y" Then
                            strwhereCondition = strwhereCondition & " and Type = '" & InvoiceType & "'"
                        End If
                    End If
                    ' The result holds one entry per returned challan in parallel arrays such as
                    ' Delivery_Chellan_No, RoundOff, RoundOffAmt and IgstApplicable.
                    Dim ClsGeneral As New clsGblSearch
                    Dim tblChallen As New clsGblSearch.ELMEVEX_SalesBillMultiDeliveryChellanType


                    .Row = lngActRow
                    .Col = COLDCNo
                    ' A non-zero challan number typed in the cell seeds the search. Otherwise the
                    ' help opens with an empty search.
                    tblChallen = ClsGeneral.ELMEVEX_SalesBillMultipleDeliveryChellanHelp(IIf(Val(.Text) <> 0, Val(.Text), ""), strwhereCondition)
                    If tblChallen.Ret = True Then
                        ' IIf gives True for "Y" and False otherwise. Trim turns that into the
                        ' text "True" or "False", which converts back to a Boolean for Checked.
                        ' The flag is read at index Cnt.
                        ChckboxIgstapplicable.Checked = Trim(IIf(tblChallen.IgstApplicable(Cnt) = "Y", True, False))
                    End If

                    ' Round-off is summed with its sign over every returned entry. "+" adds; any
                    ' other marker, blank included, subtracts. The challan numbers are collected
                    ' for the IN clause below. Example: +0.40 and -0.15 net to 0.25, shown as
                    ' "0.25" with round-off index 0. A net of -0.25 shows "0.25" with index 1. A
                    ' net of exactly 0 also selects index 1.
                    For I As Integer = 0 To UBound(tblChallen.Delivery_Chellan_No)
                        ' Val turns each challan number into a plain number, so the IN list holds
                        ' bare numbers such as "101,102,".
                        strdeliveryChellIds = strdeliveryChellIds & Val(tblChallen.Delivery_Chellan_No(I)) & ","
                        If Trim(tblChallen.RoundOff(I)) = "+" Then
                            strDeliveryRoundOf = strDeliveryRoundOf + Val(tblChallen.RoundOffAmt(I))
                        Else
                            strDeliveryRoundOf = strDeliveryRoundOf - Val(tblChallen.RoundOffAmt(I))
                        End If
                    Next

                    ' Without any challan number, no challan filter or round-off is set.
                    ' Retrive_New then gets only the customer and status filters below.
                    If Len(Trim(strdeliveryChellIds)) > 0 Then
                        strdeliveryChellIds = Strings.Left(strdeliveryChellIds, Len(strdeliveryChellIds) - 1)
                        strDCWhereCondition = " And DC.Delivery_Chellan_No in (" & strdeliveryChellIds & ")"
                        txtRoundOff.Text = Math.Abs(strDeliveryRoundOf)
                        If strDeliveryRoundOf > 0 Then
                            cmbRoundOff.SelectedIndex = 0
                        Else
                            cmbRoundOff.SelectedIndex = 1
                        End If
                    End If
                    ' Challan lines must belong to this customer, have no sales invoice
                    ' (SalesInv_Id = 0) and have no proforma invoice raised.
                    strDCWhereCondition = strDCWhereCondition & " And DC.Customer_Id = " & Val(TextBoxCustomerCode.Tag)
                    strDCWhereCondition = strDCWhereCondition & " and DC.SalesInv_Id = 0  "
                    strDCWhereCondition = strDCWhereCondition & " and PF_Inv_Raised='N' "
                    ' The trailing comma was cut from strSupplierIds above only for New and Edit,
                    ' so the list is used here only in those modes.
                    If Optype = "New" Or Optype = "Edit" Then
                        If Len(Trim(strSupplierIds)) > 0 Then 'Checking for length and generating the supplier Id
                            strDCWhereCondition = strDCWhereCondition & " And DC.Delivery_Chellan_Detail_Id Not in (" & strSupplierIds & ")"

                        End If
                    End If

                    ' Retrive_New loads the lines of the chosen challans into the grid using this
                    ' condition.
                    Retrive_New(strDCWhereCondition)
            End Select

        End With

    End Sub

End Class
End Namespace
