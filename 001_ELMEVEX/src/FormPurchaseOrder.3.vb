' Fills rows of the purchase order grid from lookup dialogs, chosen by the column the user is on.
' Item code and product searches add one or more products; the unit column picks between a
' product's two stored units; the excise column opens its own help. A product search first
' excludes products already in the grid. It then grows the grid so each returned product gets a
' row, starting at the active one. Each row gets code, description, brand, HSN code, unit, rate
' and tax percentages, and each nonzero CGST, SGST or IGST percentage is matched against an XML
' ledger table to fill that row's ledger name and id. The unit help reads the ids that a product
' search leaves in the Rate and Amount cell tags, so it relies on a product lookup having filled
' the row first.
Option Strict Off
Option Explicit On

Imports AxFPUSpreadADO.AxfpSpread
Imports FPUSpreadADO
Namespace ELMEVEX
Partial Public Class FormPurchaseOrder
#Region "Help"
    ''' <summary>
    ''' Runs the help for column lngActCol on row lngActRow. UOM is compared with "F1" to lift the
    ''' unit filter and with "F2" to allow the excise help. KeyType is not read. boolgridValidation
    ''' is cleared on entry and is left True only when the item or product help stops because no
    ''' supplier is chosen.
    ''' </summary>
    Private Sub GridHelp(ByVal lngActCol As Long, ByVal lngActRow As Long, ByVal UOM As String, Optional ByVal KeyType As String = "E")
        ' Extra condition text passed to the product search. It starts as Nothing, which the &
        ' operator joins as an empty string, so the first piece appended becomes the whole filter.
        Dim strMasHelp As String
        ' The grid row that the next returned product is written to; it moves down one row after
        ' each write.
        Dim lngCurrRow As Long
        ' In the branch for a row that already holds a product, this keeps that product's id so
        ' the row's own product is not excluded from its own search.
        Dim strSplProd As String
        ' Comma-joined ids of products already present in the grid, built only when DupProduct is
        ' "N".
        Dim strFilterId As String

        strSplProd = ""
        strFilterId = ""
        ' Reset on every call so a True left by an earlier stopped help does not carry over.
        boolgridValidation = False

        Dim FileName As String = Application.StartupPath & "\Taxledgetdetails.Xml"


        Dim DataSet1 As DataSet
        DataSet1 = New DataSet
        ' The tax ledger table is read from an XML file beside the executable on every call,
        ' before the column is checked. Its first table is searched by TaxPer and TaxCat and must
        ' supply Customer_Name and Customer_Id.
        DataSet1.ReadXml(FileName)

        With GridDetails

            Select Case lngActCol

                Case COLItemCode

                    ' With no supplier id in the supplier code's tag, the help stops before
                    ' searching: the user is told, focus moves to the supplier name, and
                    ' boolgridValidation is left True.
                    If Val(TextBoxSupplierCode.Tag) = 0 Then
                        MessageBox.Show(Global_SelectSupplier_Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        TextBoxSupplierName.Focus()
                        boolgridValidation = True
                        Exit Sub
                    End If

                    Dim intCnt1 As Integer
                    Dim IntCnt2 As Integer
                    ' When DupProduct is "N", every product id already in the grid is excluded, so
                    ' the search cannot offer a product that is on another row. Otherwise no
                    ' exclusion is built and duplicates may come back.
                    If DupProduct = "N" Then
                        intCnt1 = .MaxRows

                        For IntCnt2 = 1 To intCnt1
                            .Row = IntCnt2
                            .Col = COLProduct
                            ' Rows without a product give Val of their empty tag, 0, and are
                            ' skipped.
                            If Not Val(.CellTag) = 0 Then
                                strFilterId = strFilterId & Val(.CellTag) & ","
                            End If
                        Next


                        If Len(Trim(strFilterId)) > 0 Then
                            ' The trailing comma is dropped before wrapping, e.g. rows holding ids
                            ' 7 and 12 build "7,12," and give the condition " And
                            ' Product_Details_Id Not in (7,12)".
                            strFilterId = (Strings.Left(strFilterId, strFilterId.Length - 1))
                            strMasHelp = strMasHelp & " And Product_Details_Id Not in (" & strFilterId & ")"

                        End If

                    End If


                    Dim objGblSearch As clsGblSearch
                    Dim objSupHelp As clsGblSearch.ELMEVEX_ProductDetailsTypeMutli
                    objGblSearch = New clsGblSearch
                    objSupHelp = New clsGblSearch.ELMEVEX_ProductDetailsTypeMutli
                    ' The scan above left .Row on the last grid row, so it is moved back to the
                    ' row being edited before its text is read.
                    .Row = lngActRow

                    ' The active-only condition is appended whether or not an exclusion was added.
                    strMasHelp = strMasHelp & "and V.Active = 'Y'"

                    .Col = COLItemCode

                    ' The search gets the item code cell's text, the filter and the asking
                    ' column's name. Its result holds parallel arrays indexed alike, with the
                    ' length of Product_Details_Id as the result count, plus the Ret flag.
                    objSupHelp = objGblSearch.ELMEVEX_ProductDetailsMutliHelp(Trim(.Text), strMasHelp, "COLItemCode")

                    ' The grid grows by one row per result before writing, and blank rows go in
                    ' below the active one, so the rows the loop moves down to are free.
                    .MaxRows = .MaxRows + objSupHelp.Product_Details_Id.Length
                    If objSupHelp.Product_Details_Id.Length > 1 Then .InsertRows(.ActiveRow + 1, objSupHelp.Product_Details_Id.Length - 1)


                    ' Example: with three results and active row 4, MaxRows grows by 3, two blank
                    ' rows go in at row 5, and rows 4, 5 and 6 are written. With no results
                    ' nothing is inserted and the loop does not run.
                    lngCurrRow = .ActiveRow


                    For IntCnt2 = 0 To objSupHelp.Product_Details_Id.Length - 1
                        ' A result is written only when Ret is set, and lngCurrRow advances only
                        ' after a write.
                        If objSupHelp.Ret Then

                            .Row = lngCurrRow
                            .Col = COLSel
                            .Text = 1

                            .Col = COLItemCode
                            ' ProductCodeRequired decides which code is shown: the product details
                            ' code when it is "Y", the item code otherwise.
                            If ProductCodeRequired = "Y" Then
                                .Text = Trim(objSupHelp.Product_Details_Code(IntCnt2).ToString)
                            Else
                                .Text = Trim(objSupHelp.ItemCode(IntCnt2).ToString)
                            End If
                            ' The item code cell's tag "P" marks that the row's unit is the
                            ' lookup's UOM_Id. The unit help below switches it to "S" when the
                            ' unit stored in the Amount cell's tag is chosen.
                            .CellTag = "P"

                            .Col = COLProduct
                            .Text = Trim(objSupHelp.Product_Details_Description(IntCnt2).ToString)
                            ' The Product cell's tag holds the product id. Both the duplicate scan
                            ' and the existing-product branch read it from this tag.
                            .CellTag = Val(objSupHelp.Product_Details_Id(IntCnt2).ToString)

                            .Col = COLBrand
                            .Text = Trim(objSupHelp.Brand(IntCnt2).ToString)

                            .Col = COLHSNCode
                            .Text = Trim(objSupHelp.P_HSNCode(IntCnt2).ToString)

                            .Col = COLUnit
                            .Text = Trim(objSupHelp.UOM_Description(IntCnt2).ToString)
                            ' The Unit cell's tag holds the id of the unit currently shown.
                            .CellTag = Val(objSupHelp.UOM_Id(IntCnt2).ToString)

                            ' threedigit_req_in_PI_rate picks three decimals for the rate;
                            ' otherwise two are used.
                            If threedigit_req_in_PI_rate = "Y" Then

                                If Not Val(objSupHelp.Purchase_Rate(IntCnt2).ToString) = 0 Then

                                    .Col = COLRate
                                    ' A nonzero purchase rate is divided by the exchange rate
                                    ' typed in txtExRate, e.g. 150 with an exchange rate of 1.5
                                    ' shows 100.000.
                                    .Text = Format(Val(objSupHelp.Purchase_Rate(IntCnt2).ToString) / Val(txtExRate.Text), "#0.000")
                                    ' The Rate cell's tag keeps UOM_Id. The unit help reads it as
                                    ' one of the two units it allows.
                                    .CellTag = Val(objSupHelp.UOM_Id(IntCnt2).ToString)

                                Else

                                    .Col = COLRate
                                    ' A zero rate skips the division and is shown as 0.000.
                                    .Text = Format(Val(objSupHelp.Purchase_Rate(IntCnt2).ToString), "#0.000")
                                    .CellTag = Val(objSupHelp.UOM_Id(IntCnt2).ToString)
                                End If


                            Else
                                If Not Val(objSupHelp.Purchase_Rate(IntCnt2).ToString) = 0 Then

                                    .Col = COLRate
                                    ' Same conversion with two decimals, e.g. 150 / 1.5 shows
                                    ' 100.00. This path also makes the rate cell a number cell,
                                    ' which the three-decimal path leaves as it was.
                                    .Text = Format(Val(objSupHelp.Purchase_Rate(IntCnt2).ToString) / Val(txtExRate.Text), "#0.00")
                                    .CellTag = Val(objSupHelp.UOM_Id(IntCnt2).ToString)
                                    .CellType = CellTypeConstants.CellTypeNumber


                                Else

                                    .Col = COLRate
                                    .Text = Format(Val(objSupHelp.Purchase_Rate(IntCnt2).ToString), "#0.00")
                                    .CellTag = Val(objSupHelp.UOM_Id(IntCnt2).ToString)
                                    .CellType = CellTypeConstants.CellTypeNumber


                                End If

                            End If

                            .Col = COLAmount
                            ' The Amount cell's tag holds Snd_UOM, the second unit the unit help
                            ' offers.
                            .CellTag = Val(objSupHelp.Snd_UOM(IntCnt2).ToString)

                            .Col = COLGSTPer
                            ' The overall GST percentage is shown as right-aligned static text in
                            ' the format Gen_Roundoff_Format gives.
                            .Text = Format(Val(objSupHelp.Tax_Percentage(IntCnt2).ToString), Gen_Roundoff_Format)
                            .CellType = CellTypeConstants.CellTypeStaticText
                            .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                            .Col = COLCGSTPer
                            .Text = Format(Val(objSupHelp.CGSTPer(IntCnt2).ToString), Gen_Roundoff_Format)
                            Dim CGSTTaxper As Single
                            ' The formatted percentage is turned back into a Single and later
                            ' joined into the Select filter as text. So if the format gives
                            ' "9.00", the lookup asks for TaxPer ='9'. With the text columns
                            ' ReadXml infers, the file's TaxPer values must be written in that
                            ' form.
                            CGSTTaxper = Format(Val(objSupHelp.CGSTPer(IntCnt2).ToString), Gen_Roundoff_Format)
                            .CellType = CellTypeConstants.CellTypeStaticText

                            'Ledger Details
                            If Not Val(.Text) = 0 Then

                                ' Only a nonzero CGST percentage is looked up. The first row with
                                ' that TaxPer and category CGST supplies the ledger name as text
                                ' and its id as the tag.
                                Dim foundRows As DataRow() = DataSet1.Tables(0).Select(" TaxPer ='" & CGSTTaxper & "' AND TaxCat = 'CGST' ")

                                If foundRows.Length > 0 Then
                                    .Col = COLCGSTLedger
                                    .Text = Trim(foundRows(0)("Customer_Name"))
                                    .CellTag = Val(foundRows(0)("Customer_Id"))
                                Else
                                    ' A missing ledger only shows a message. The ledger cell is
                                    ' left as it was, and the remaining taxes and results are
                                    ' still written.
                                    MsgBox("Records Not Found", vbCritical)
                                End If

                            End If

                            .Col = COLSGSTPer
                            .Text = Format(Val(objSupHelp.SGSTPer(IntCnt2).ToString), Gen_Roundoff_Format)
                            Dim SGSTTaxper As Single
                            SGSTTaxper = Format(Val(objSupHelp.SGSTPer(IntCnt2).ToString), Gen_Roundoff_Format)
                            .CellType = CellTypeConstants.CellTypeStaticText

                            If Not Val(.Text) = 0 Then

                                ' The same lookup for SGST, using the SGST percentage and category
                                ' SGST.
                                Dim foundRows As DataRow() = DataSet1.Tables(0).Select(" TaxPer ='" & SGSTTaxper & "' AND TaxCat = 'SGST' ")

                                If foundRows.Length > 0 Then
                                    .Col = COLSGSTLedger
                                    .Text = Trim(foundRows(0)("Customer_Name"))
                                    .CellTag = Val(foundRows(0)("Customer_Id"))
                                Else
                                    MsgBox("Records Not Found", vbCritical)
                                End If

                            End If


                            .Col = COLIGSTPer
                            ' The IGST percentage and its ledger lookup use Tax_Percentage, the
                            ' same value shown in the GST column, with category IGST.
                            .Text = Format(Val(objSupHelp.Tax_Percentage(IntCnt2).ToString), Gen_Roundoff_Format)
                            Dim IGSTTaxper As Single
                            IGSTTaxper = Format(Val(objSupHelp.Tax_Percentage(IntCnt2).ToString), Gen_Roundoff_Format)
                            .CellType = CellTypeConstants.CellTypeStaticText
                            If Not Val(.Text) = 0 Then
                                Dim foundRows As DataRow() = DataSet1.Tables(0).Select(" TaxPer ='" & IGSTTaxper & "' AND TaxCat = 'IGST' ")

                                If foundRows.Length > 0 Then
                                    .Col = COLIGSTLedger
                                    .Text = Trim(foundRows(0)("Customer_Name"))
                                    .CellTag = Val(foundRows(0)("Customer_Id"))
                                Else
                                    MsgBox("Records Not Found", vbCritical)
                                End If

                            End If

                            ' The next returned product goes to the row below.
                            lngCurrRow = lngCurrRow + 1

                        End If
                    Next

                    ' Releases the search object and its result before leaving this case.
                    objGblSearch = Nothing
                    objSupHelp = Nothing


                ' The Product cell's tag decides the path. A tag of 0 means the row is empty and
                ' gets a fresh search; a nonzero tag means the row already holds a product and
                ' goes to the edit branch further down.
                Case COLProduct

                    .Row = .ActiveRow
                    .Col = COLProduct

                    If Val(.CellTag) = 0 Then

                        ' Same supplier check as the item-code column: no supplier id stops the
                        ' help with boolgridValidation left True.
                        If Val(TextBoxSupplierCode.Tag) = 0 Then
                            MessageBox.Show(Global_SelectSupplier_Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            TextBoxSupplierName.Focus()
                            boolgridValidation = True
                            Exit Sub
                        End If

                        Dim intCnt1 As Integer
                        Dim IntCnt2 As Integer
                        If DupProduct = "N" Then
                            intCnt1 = .MaxRows

                            ' Same exclusion scan as the item-code column, collecting every
                            ' nonzero product id in the grid.
                            For IntCnt2 = 1 To intCnt1
                                .Row = IntCnt2
                                .Col = COLProduct
                                If Not Val(.CellTag) = 0 Then
                                    strFilterId = strFilterId & Val(.CellTag) & ","
                                End If
                            Next

                            If Len(Trim(strFilterId)) > 0 Then
                                strFilterId = (Strings.Left(strFilterId, strFilterId.Length - 1))
                                strMasHelp = strMasHelp & " And Product_Details_Id Not in (" & strFilterId & ")"

                            End If

                        End If

                        Dim objGblSearch As clsGblSearch
                        Dim objSupHelp As clsGblSearch.ELMEVEX_ProductDetailsTypeMutli
                        objGblSearch = New clsGblSearch
                        objSupHelp = New clsGblSearch.ELMEVEX_ProductDetailsTypeMutli
                        .Row = lngActRow

                        strMasHelp = strMasHelp & "and V.Active = 'Y'"

                        ' .Col is still the Product column here, so the search text is the
                        ' description typed in that cell, and "COLProduct" names the asking
                        ' column.
                        objSupHelp = objGblSearch.ELMEVEX_ProductDetailsMutliHelp(Trim(.Text), strMasHelp, "COLProduct")

                        .MaxRows = .MaxRows + objSupHelp.Product_Details_Id.Length
                        ' Same row growth as in the item-code branch, so each result has its own
                        ' row from the active one down.
                        If objSupHelp.Product_Details_Id.Length > 1 Then .InsertRows(.ActiveRow + 1, objSupHelp.Product_Details_Id.Length - 1)

                        lngCurrRow = .ActiveRow

                        For IntCnt2 = 0 To objSupHelp.Product_Details_Id.Length - 1
                            ' From here each result fills a row exactly as in the item-code
                            ' branch: selection, code, description, brand, HSN, unit, rate, tax
                            ' percentages and ledgers.
                            If objSupHelp.Ret Then

                                .Row = lngCurrRow
                                .Col = COLSel
                                .Text = 1

                                .Col = COLItemCode
                                If ProductCodeRequired = "Y" Then
                                    .Text = Trim(objSupHelp.Product_Details_Code(IntCnt2).ToString)
                                Else
                                    .Text = Trim(objSupHelp.ItemCode(IntCnt2).ToString)
                                End If
                                .CellTag = "P"

                                .Col = COLProduct
                                .Text = Trim(objSupHelp.Product_Details_Description(IntCnt2).ToString)
                                .CellTag = Val(objSupHelp.Product_Details_Id(IntCnt2).ToString)

                                .Col = COLBrand
                                .Text = Trim(objSupHelp.Brand(IntCnt2).ToString)

                                .Col = COLHSNCode
                                .Text = Trim(objSupHelp.P_HSNCode(IntCnt2).ToString)

                                .Col = COLUnit
                                .Text = Trim(objSupHelp.UOM_Description(IntCnt2).ToString)
                                .CellTag = Val(objSupHelp.UOM_Id(IntCnt2).ToString)

                                If threedigit_req_in_PI_rate = "Y" Then

                                    If Not Val(objSupHelp.Purchase_Rate(IntCnt2).ToString) = 0 Then

                                        .Col = COLRate
                                        ' Three-decimal rate, converted by the exchange rate when
                                        ' the stored rate is nonzero.
                                        .Text = Format(Val(objSupHelp.Purchase_Rate(IntCnt2).ToString) / Val(txtExRate.Text), "#0.000")
                                        .CellTag = Val(objSupHelp.UOM_Id(IntCnt2).ToString)

                                    Else

                                        .Col = COLRate
                                        .Text = Format(Val(objSupHelp.Purchase_Rate(IntCnt2).ToString), "#0.000")
                                        .CellTag = Val(objSupHelp.UOM_Id(IntCnt2).ToString)
                                    End If

                                Else
                                    If Not Val(objSupHelp.Purchase_Rate(IntCnt2).ToString) = 0 Then

                                        .Col = COLRate
                                        ' Two-decimal rate with the same conversion; the cell
                                        ' becomes a number cell.
                                        .Text = Format(Val(objSupHelp.Purchase_Rate(IntCnt2).ToString) / Val(txtExRate.Text), "#0.00")
                                        .CellTag = Val(objSupHelp.UOM_Id(IntCnt2).ToString)
                                        .CellType = CellTypeConstants.CellTypeNumber

                                    Else

                                        .Col = COLRate
                                        .Text = Format(Val(objSupHelp.Purchase_Rate(IntCnt2).ToString), "#0.00")
                                        .CellTag = Val(objSupHelp.UOM_Id(IntCnt2).ToString)
                                        .CellType = CellTypeConstants.CellTypeNumber

                                    End If

                                End If

                                .Col = COLAmount
                                .CellTag = Val(objSupHelp.Snd_UOM(IntCnt2).ToString)

                                .Col = COLGSTPer
                                .Text = Format(Val(objSupHelp.Tax_Percentage(IntCnt2).ToString), Gen_Roundoff_Format)
                                .CellType = CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                                .Col = COLCGSTPer
                                .Text = Format(Val(objSupHelp.CGSTPer(IntCnt2).ToString), Gen_Roundoff_Format)
                                Dim CGSTTaxper As Single
                                CGSTTaxper = Format(Val(objSupHelp.CGSTPer(IntCnt2).ToString), Gen_Roundoff_Format)
                                .CellType = CellTypeConstants.CellTypeStaticText

                                'Ledger Details
                                If Not Val(.Text) = 0 Then

                                    ' Nonzero CGST percentage: first matching ledger row with
                                    ' category CGST fills the CGST ledger cell.
                                    Dim foundRows As DataRow() = DataSet1.Tables(0).Select(" TaxPer ='" & CGSTTaxper & "' AND TaxCat = 'CGST' ")

                                    If foundRows.Length > 0 Then
                                        .Col = COLCGSTLedger
                                        .Text = Trim(foundRows(0)("Customer_Name"))
                                        .CellTag = Val(foundRows(0)("Customer_Id"))
                                    Else
                                        MsgBox("Records Not Found", vbCritical)
                                    End If

                                End If

                                .Col = COLSGSTPer
                                .Text = Format(Val(objSupHelp.SGSTPer(IntCnt2).ToString), Gen_Roundoff_Format)
                                Dim SGSTTaxper As Single
                                SGSTTaxper = Format(Val(objSupHelp.SGSTPer(IntCnt2).ToString), Gen_Roundoff_Format)
                                .CellType = CellTypeConstants.CellTypeStaticText

                                If Not Val(.Text) = 0 Then

                                    ' Nonzero SGST percentage: first matching ledger row with
                                    ' category SGST fills the SGST ledger cell.
                                    Dim foundRows As DataRow() = DataSet1.Tables(0).Select(" TaxPer ='" & SGSTTaxper & "' AND TaxCat = 'SGST' ")

                                    If foundRows.Length > 0 Then
                                        .Col = COLSGSTLedger
                                        .Text = Trim(foundRows(0)("Customer_Name"))
                                        .CellTag = Val(foundRows(0)("Customer_Id"))
                                    Else
                                        MsgBox("Records Not Found", vbCritical)
                                    End If

                                End If

                                .Col = COLIGSTPer
                                .Text = Format(Val(objSupHelp.Tax_Percentage(IntCnt2).ToString), Gen_Roundoff_Format)
                                Dim IGSTTaxper As Single
                                IGSTTaxper = Format(Val(objSupHelp.Tax_Percentage(IntCnt2).ToString), Gen_Roundoff_Format)
                                .CellType = CellTypeConstants.CellTypeStaticText
                                If Not Val(.Text) = 0 Then
                                    ' IGST ledger looked up from the overall Tax_Percentage with
                                    ' category IGST.
                                    Dim foundRows As DataRow() = DataSet1.Tables(0).Select(" TaxPer ='" & IGSTTaxper & "' AND TaxCat = 'IGST' ")

                                    If foundRows.Length > 0 Then
                                        .Col = COLIGSTLedger
                                        .Text = Trim(foundRows(0)("Customer_Name"))
                                        .CellTag = Val(foundRows(0)("Customer_Id"))
                                    Else
                                        MsgBox("Records Not Found", vbCritical)
                                    End If

                                End If

                                ' Move to the next row for the next result.
                                lngCurrRow = lngCurrRow + 1

                            End If
                        Next

                        objGblSearch = Nothing
                        objSupHelp = Nothing

                    Else

                        ' The row already holds a product. Its ledger cells are cleared first
                        ' because the lookups below write a ledger only for a nonzero percentage
                        ' with a matching entry. The row's own product, if returned, gets its
                        ' description refreshed and its ledger text put back.
                        Dim strCGSTLedger As String
                        Dim strSGSTLedger As String
                        Dim strIGSTLedger As String
                        With GridDetails
                            .Row = .ActiveRow
                            .Col = COLProduct
                            .Col = COLCGSTLedger
                            ' Only the ledger texts are saved and cleared. The ledger ids stay in
                            ' the cell tags unless a lookup below overwrites them.
                            strCGSTLedger = .Text
                            .Text = ""
                            .Col = COLSGSTLedger
                            strSGSTLedger = .Text
                            .Text = ""
                            .Col = COLIGSTLedger
                            strIGSTLedger = .Text
                            .Text = ""
                        End With

                        Dim intCnt1 As Integer
                        Dim IntCnt2 As Integer
                        If DupProduct = "N" Then
                            .Col = COLProduct
                            .Row = .ActiveRow
                            ' The row's own product id, kept so the exclusion below can skip it.
                            strSplProd = Val(.CellTag)
                            intCnt1 = .MaxRows


                            For IntCnt2 = 1 To intCnt1
                                .Row = IntCnt2
                                .Col = COLProduct
                                ' Example: rows holding ids 7, 9 and 12, with 9 on the active row,
                                ' give "Not in (7,12)", so product 9 can be returned again.
                                If Not Val(.CellTag) = 0 And Not Val(.CellTag) = strSplProd Then

                                    strFilterId = strFilterId & Val(.CellTag) & ","
                                End If

                            Next

                            If Len(Trim(strFilterId)) > 0 Then
                                strFilterId = (Strings.Left(strFilterId, strFilterId.Length - 1))
                                ' In this branch the excluded column is written as
                                ' V.Product_Details_Id.
                                strMasHelp = strMasHelp & " And V.Product_Details_Id Not in (" & strFilterId & ")"

                            End If

                        End If

                        Dim objGblSearch As clsGblSearch
                        Dim objSupHelp As clsGblSearch.ELMEVEX_ProductDetailsTypeMutli
                        objGblSearch = New clsGblSearch
                        objSupHelp = New clsGblSearch.ELMEVEX_ProductDetailsTypeMutli
                        .Row = lngActRow

                        strMasHelp = strMasHelp & "and V.Active = 'Y'"


                        .Col = COLProduct
                        ' The search uses the Product cell's current text on the active row.
                        objSupHelp = objGblSearch.ELMEVEX_ProductDetailsMutliHelp(Trim(.Text), strMasHelp, "COLProduct")
                        .MaxRows = .MaxRows + objSupHelp.Product_Details_Id.Length
                        ' Rows are made for every result, including the row's own product if it
                        ' comes back; that product's spare row stays blank.
                        If objSupHelp.Product_Details_Id.Length > 1 Then .InsertRows(.ActiveRow + 1, objSupHelp.Product_Details_Id.Length - 1)
                        lngCurrRow = .ActiveRow


                        Dim inti As Integer = 0
                        ' inti indexes the id array alongside the For Each. intCnt3 becomes 1 when
                        ' the row's own product is among the results.
                        Dim intCnt3 As Integer = 0


                        For Each str As String In objSupHelp.Product_Details_Id
                            If objSupHelp.Product_Details_Id(inti) = Val(strSplProd) Then
                                intCnt3 = 1
                            End If
                            inti += 1
                        Next

                        For IntCnt2 = 0 To objSupHelp.Product_Details_Id.Length - 1
                            If objSupHelp.Ret Then
                                ' When the result is the row's own product, only its description
                                ' is refreshed on the active row and the saved ledger texts are
                                ' restored. Code, unit, rate and tax cells keep their values.
                                If objSupHelp.Product_Details_Id(IntCnt2) = Val(strSplProd) Then
                                    .Row = .ActiveRow
                                    .Col = COLProduct
                                    .Text = Trim(objSupHelp.Product_Details_Description(IntCnt2).ToString)
                                    .Col = COLCGSTLedger
                                    .Text = strCGSTLedger
                                    .Col = COLSGSTLedger
                                    .Text = strSGSTLedger
                                    .Col = COLIGSTLedger
                                    .Text = strIGSTLedger


                                Else

                                    ' If the own product was returned, it keeps the active row, so
                                    ' the first other result moves one row down before writing.
                                    ' intCnt3 is then reset so the shift happens once. Example:
                                    ' results 7, 9 and 12 with 9 on active row 4 put 7 on row 5
                                    ' and 12 on row 6, while row 4 is refreshed.
                                    If intCnt3 = 1 Then
                                        lngCurrRow = lngCurrRow + 1
                                        intCnt3 = 0
                                    Else
                                        ' If the own product was not returned, the first result
                                        ' overwrites the active row, whose ledger texts were
                                        ' cleared above.
                                        lngCurrRow = lngCurrRow
                                    End If

                                    .Row = lngCurrRow
                                    .Col = COLSel
                                    ' The new row is filled the same way as in the fresh-search
                                    ' path.
                                    .Text = 1

                                    .Col = COLItemCode

                                    If ProductCodeRequired = "Y" Then
                                        .Text = Trim(objSupHelp.Product_Details_Code(IntCnt2).ToString)
                                    Else
                                        .Text = Trim(objSupHelp.ItemCode(IntCnt2).ToString)
                                    End If
                                    .CellTag = "P"

                                    .Col = COLProduct
                                    .Text = Trim(objSupHelp.Product_Details_Description(IntCnt2).ToString)
                                    .CellTag = Val(objSupHelp.Product_Details_Id(IntCnt2).ToString)

                                    .Col = COLBrand
                                    .Text = Trim(objSupHelp.Brand(IntCnt2).ToString)

                                    .Col = COLHSNCode
                                    .Text = Trim(objSupHelp.P_HSNCode(IntCnt2).ToString)

                                    .Col = COLUnit
                                    .Text = Trim(objSupHelp.UOM_Description(IntCnt2).ToString)
                                    .CellTag = Val(objSupHelp.UOM_Id(IntCnt2).ToString)

                                    If threedigit_req_in_PI_rate = "Y" Then

                                        If Not Val(objSupHelp.Purchase_Rate(IntCnt2).ToString) = 0 Then

                                            .Col = COLRate
                                            ' Three-decimal rate divided by the exchange rate when
                                            ' nonzero.
                                            .Text = Format(Val(objSupHelp.Purchase_Rate(IntCnt2).ToString) / Val(txtExRate.Text), "#0.000")
                                            .CellTag = Val(objSupHelp.UOM_Id(IntCnt2).ToString)

                                        Else

                                            .Col = COLRate
                                            .Text = Format(Val(objSupHelp.Purchase_Rate(IntCnt2).ToString), "#0.000")
                                            .CellTag = Val(objSupHelp.UOM_Id(IntCnt2).ToString)
                                        End If

                                    Else
                                        If Not Val(objSupHelp.Purchase_Rate(IntCnt2).ToString) = 0 Then

                                            .Col = COLRate
                                            ' Two-decimal rate divided by the exchange rate when
                                            ' nonzero; the cell becomes a number cell.
                                            .Text = Format(Val(objSupHelp.Purchase_Rate(IntCnt2).ToString) / Val(txtExRate.Text), "#0.00")
                                            .CellTag = Val(objSupHelp.UOM_Id(IntCnt2).ToString)
                                            .CellType = CellTypeConstants.CellTypeNumber


                                        Else

                                            .Col = COLRate
                                            .Text = Format(Val(objSupHelp.Purchase_Rate(IntCnt2).ToString), "#0.00")
                                            .CellTag = Val(objSupHelp.UOM_Id(IntCnt2).ToString)
                                            .CellType = CellTypeConstants.CellTypeNumber

                                        End If

                                    End If

                                    .Col = COLAmount
                                    .CellTag = Val(objSupHelp.Snd_UOM(IntCnt2).ToString)

                                    .Col = COLGSTPer
                                    .Text = Format(Val(objSupHelp.Tax_Percentage(IntCnt2).ToString), Gen_Roundoff_Format)
                                    .CellType = CellTypeConstants.CellTypeStaticText
                                    .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                                    .Col = COLCGSTPer
                                    .Text = Format(Val(objSupHelp.CGSTPer(IntCnt2).ToString), Gen_Roundoff_Format)
                                    Dim CGSTTaxper As Single
                                    CGSTTaxper = Format(Val(objSupHelp.CGSTPer(IntCnt2).ToString), Gen_Roundoff_Format)
                                    .CellType = CellTypeConstants.CellTypeStaticText

                                    'Ledger Details
                                    If Not Val(.Text) = 0 Then

                                        ' CGST ledger for a nonzero CGST percentage. No match
                                        ' leaves the cell empty here, since the active row's
                                        ' ledgers were cleared.
                                        Dim foundRows As DataRow() = DataSet1.Tables(0).Select(" TaxPer ='" & CGSTTaxper & "' AND TaxCat = 'CGST' ")

                                        If foundRows.Length > 0 Then
                                            .Col = COLCGSTLedger
                                            .Text = Trim(foundRows(0)("Customer_Name"))
                                            .CellTag = Val(foundRows(0)("Customer_Id"))
                                        Else
                                            MsgBox("Records Not Found", vbCritical)
                                        End If

                                    End If

                                    .Col = COLSGSTPer
                                    .Text = Format(Val(objSupHelp.SGSTPer(IntCnt2).ToString), Gen_Roundoff_Format)
                                    Dim SGSTTaxper As Single
                                    SGSTTaxper = Format(Val(objSupHelp.SGSTPer(IntCnt2).ToString), Gen_Roundoff_Format)
                                    .CellType = CellTypeConstants.CellTypeStaticText

                                    If Not Val(.Text) = 0 Then

                                        ' SGST ledger for a nonzero SGST percentage, category
                                        ' SGST.
                                        Dim foundRows As DataRow() = DataSet1.Tables(0).Select(" TaxPer ='" & SGSTTaxper & "' AND TaxCat = 'SGST' ")

                                        If foundRows.Length > 0 Then
                                            .Col = COLSGSTLedger
                                            .Text = Trim(foundRows(0)("Customer_Name"))
                                            .CellTag = Val(foundRows(0)("Customer_Id"))
                                        Else
                                            MsgBox("Records Not Found", vbCritical)
                                        End If

                                    End If


                                    .Col = COLIGSTPer
                                    .Text = Format(Val(objSupHelp.Tax_Percentage(IntCnt2).ToString), Gen_Roundoff_Format)
                                    Dim IGSTTaxper As Single
                                    IGSTTaxper = Format(Val(objSupHelp.Tax_Percentage(IntCnt2).ToString), Gen_Roundoff_Format)
                                    .CellType = CellTypeConstants.CellTypeStaticText
                                    If Not Val(.Text) = 0 Then
                                        ' IGST ledger from Tax_Percentage, category IGST.
                                        Dim foundRows As DataRow() = DataSet1.Tables(0).Select(" TaxPer ='" & IGSTTaxper & "' AND TaxCat = 'IGST' ")

                                        If foundRows.Length > 0 Then
                                            .Col = COLIGSTLedger
                                            .Text = Trim(foundRows(0)("Customer_Name"))
                                            .CellTag = Val(foundRows(0)("Customer_Id"))
                                        Else
                                            MsgBox("Records Not Found", vbCritical)
                                        End If

                                    End If

                                    ' Advance only after writing a new row; the own-product
                                    ' refresh does not move lngCurrRow.
                                    lngCurrRow = lngCurrRow + 1

                                End If

                            End If
                        Next

                        ' Releases the search object and result for the edit branch.
                        objGblSearch = Nothing
                        objSupHelp = Nothing

                    End If


                ' The unit help, by default, offers only the two units the product search stored
                ' on this row.
                Case COLUnit


                    Dim ObjGblSearch As clsGblSearch
                    Dim ObjUOM As clsGblSearch.ELMEVEX_UOMType
                    ObjGblSearch = New clsGblSearch
                    ObjUOM = New clsGblSearch.ELMEVEX_UOMType

                    '------------ UOM Helps --------------

                    .Row = lngActRow

                    .Col = COLAmount

                    ' The Amount cell's tag (the lookup's Snd_UOM) is read as PurchaseUOM and the
                    ' Rate cell's tag (the lookup's UOM_Id) as SalesUOM. CShort needs both tags to
                    ' hold numeric ids, as a product search leaves them.
                    Dim PurchaseUOM As Int16 = CShort(.CellTag)

                    .Col = COLRate

                    Dim SalesUOM As Int16 = CShort(.CellTag)

                    strMasHelp = ""


                    ' Example: tags 5 and 2 give the condition " and UOM_Id in( 5,2)".
                    strMasHelp = " and UOM_Id in( " & PurchaseUOM & "," & SalesUOM & ")"

                    .Col = COLUnit

                    ' "F1" calls the unit help with no condition, so any unit may be chosen.
                    If UOM = "F1" Then
                        ObjUOM = ObjGblSearch.ELMEVEX_UOMHelp(Trim(.Text), "")
                    Else
                        ObjUOM = ObjGblSearch.ELMEVEX_UOMHelp(Trim(.Text), strMasHelp)
                    End If

                    ' The Unit cell's text and tag change only when Ret is set; otherwise the
                    ' earlier unit stays.
                    If ObjUOM.Ret Then

                        .Row = lngActRow
                        .Col = COLUnit
                        .Text = Trim(ObjUOM.UOM_Description)
                        .CellTag = Trim(ObjUOM.UOM_Id)

                    End If

                    ' .Col is still the Unit column, so the tag compared is the unit now in the
                    ' cell. With the tags above, choosing unit 5 sets the item code tag to "S";
                    ' choosing 2 or any other unit sets "P".
                    If PurchaseUOM = .CellTag Then
                        .Col = COLItemCode
                        .CellTag = "S"
                    Else
                        .Col = COLItemCode
                        .CellTag = "P"
                    End If

                    ObjGblSearch = Nothing
                    ObjUOM = Nothing

                ' Any column not matched by these cases falls through with no action.
                Case COLExcisePer

                    ' The excise help runs only when UOM is "F2".
                    If UOM = "F2" Then

                        .Row = .ActiveRow

                        Excise_Help()

                        ' The active row is selected before Excise_Help runs, and
                        ' GridCalculationRows then recalculates that same row.
                        GridCalculationRows(GridDetails.ActiveRow)

                    End If

            End Select

        End With


    End Sub
#End Region

End Class
End Namespace
