' Fills GridSalesRegister with one row per sales bill for the company whose id is in the Tag of
' TextBoxCompany, followed by a bold grand-total row. Two stored procedures are called in sequence
' through WovenService: the company header call fills the shared companyAddress field, and the
' sales register call takes the Condition("SalesRegister") filter, the TAX1 and TAX2 rates and the
' company id. Each result comes back as XML and is turned into a DataSet by modCommon.GetDataSet.
' If either result is empty, the user sees "Records Not Found", clearItemsSR is called and the
' load stops.
Namespace ELMEVEX
Partial Public Class FormDCReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column indexes in GridSalesRegister for the taxable, tax, non-taxable, sales, purchase and
    ''' profit-percent cells.
    ''' </summary>
    Private Const COLTaxableAmt As Integer = 10
    Private Const COLTaxAmt As Integer = 11
    Private Const COLNonTaxableAmt As Integer = 12
    Private Const COLSalesAmtW0T As Integer = 13
    Private Const COLSalesAmtWT As Integer = 14
    Private Const COLPurAmt As Integer = 15
    Private Const COLPftPer As Integer = 17

#Region " SalesRegister "

    ''' <summary>
    ''' Declares no return type and assigns no return value, so callers get nothing back. The
    ''' company header is loaded before the register, so companyAddress is already set when the grid
    ''' is filled.
    ''' </summary>
    Private Function LoadSalesRegister()
        Try

            Dim lconStr, lstrSPName As String
            Dim lXmldoc As New Xml.XmlDocument
            Dim lXmlnod As Xml.XmlNodeList
            Dim lXmlele As Xml.XmlElement
            Dim lelemList As Xml.XmlNodeList
            Dim lStr As String
            Dim i As Integer
            Dim wsObj As New WovenServ.WovenService
            Dim Ds1 As New DataSet
            Dim lparamSR As New WovenServ.SqlParameter
            Dim lparamSC As New WovenServ.SqlParameter
            Dim lparamComid As New WovenServ.SqlParameter
            Dim Tblds As New DataSet
            Dim CONDTable As New DataSet
            ' The header procedure takes only the company id, sent as a 64-bit integer that Val
            ' reads from the Tag.
            lparamComid.ParameterName = "@Company_Id"
            lparamComid.DbType = WovenServ.DbType.Int64
            lparamComid.Value = Val(TextBoxCompany.Tag)
            Dim paramSTax(0) As ELMEVEX.WovenServ.SqlParameter

            lstrSPName = "USP_COMPANY_Header_RdlcPrint"
            paramSTax(0) = lparamComid

            ' The service returns an XML document whose OuterXml is converted back into a DataSet.
            lStr = wsObj.FillDatasetFromProcedure(lstrSPName, paramSTax).OuterXml
            Tblds = modCommon.GetDataSet(lStr, "")
            ' The checks run in this order (no DataSet, no tables, no rows) so that Tables(0) and
            ' Rows are never read on a result that lacks them.
            If Tblds Is Nothing Then
                MsgBox("Records Not Found")
                clearItemsSR()
                Exit Function
            End If
            If Tblds.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                clearItemsSR()
                Exit Function
            End If
            If Tblds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                clearItemsSR()
                Exit Function
            End If
            ' Builds "Address1,Address2,City - Zip_Code" from the first header row, with each part
            ' trimmed, for example "12 Main St,Block B,Springfield - 12345".
            companyAddress = Trim(Tblds.Tables(0).Rows(0).Item("Address1")) & "," & Trim(Tblds.Tables(0).Rows(0).Item("Address2")) & "," & Trim(Tblds.Tables(0).Rows(0).Item("City")) & " - " & Trim(Tblds.Tables(0).Rows(0).Item("Zip_Code"))

            lparamSR.ParameterName = "@Strcond"
            lparamSR.DbType = WovenServ.DbType.String
            ' The filter text comes from Condition with the "SalesRegister" key and is passed to
            ' the procedure unchanged.
            lparamSR.Value = Condition("SalesRegister")

            Dim lparamTax1 As New ELMEVEX.WovenServ.SqlParameter
            lparamTax1.ParameterName = "@VatPer1"
            lparamTax1.DbType = WovenServ.DbType.Double
            lparamTax1.Value = TAX1

            Dim lparamTax2 As New ELMEVEX.WovenServ.SqlParameter
            lparamTax2.ParameterName = "@VatPer2"
            lparamTax2.DbType = WovenServ.DbType.Double
            lparamTax2.Value = TAX2

            lparamSC.ParameterName = "@Company_Id"
            lparamSC.DbType = WovenServ.DbType.String
            lparamSC.Value = Val(TextBoxCompany.Tag)

            ' Holds four parameters (indexes 0 to 3), in the order filter, first VAT rate, second
            ' VAT rate, company id.
            Dim paramSR(3) As ELMEVEX.WovenServ.SqlParameter
            lstrSPName = "USP_Sales_Register_RdlcReport"
            paramSR(0) = lparamSR
            paramSR(1) = lparamTax1
            paramSR(2) = lparamTax2
            paramSR(3) = lparamSC
            lStr = wsObj.FillDatasetFromProcedure(lstrSPName, paramSR).OuterXml
            Ds1 = modCommon.GetDataSet(lStr, "")
            ' The same three empty-result checks as for the header, applied to the register data.
            If Ds1 Is Nothing Then
                MsgBox("Records Not Found")
                clearItemsSR()
                Exit Function
            End If
            If Ds1.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                clearItemsSR()
                Exit Function
            End If
            If Ds1.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                clearItemsSR()
                Exit Function

            End If
            Dim totComm As Decimal = 0
            Dim totAnnualComm As Decimal = 0
            Dim GrandTot As Decimal = 0
            Dim DisTot As Decimal = 0
            Dim VatAmt As Decimal = 0
            Dim NonTaxAmt, TaxAmt, WithoutTaxAmt, SalesAmt, PurAmt, GrandPoint As Decimal
            Dim ProfitPer As Double
            Dim PurAmtPro, ClacAmtProfit As Double

            ' Setting MaxRows to zero drops the rows left from any earlier load before the new row
            ' count is applied.
            GridSalesRegister.MaxRows = 0

            GridSalesRegister.MaxRows = 10
            With GridSalesRegister
                .MaxRows = Ds1.Tables(0).Rows.Count
                For i = 0 To GridSalesRegister.MaxRows - 1
                    .Row = i + 1
                    .Col = COLCusName
                    .Text = Trim(Ds1.Tables(0).Rows(i).Item("Customer_Name"))

                    ' The Col is still the customer column here, so the Sales_Bill_ID is stored as
                    ' the tag of the customer cell.
                    .CellTag = Val(Ds1.Tables(0).Rows(i).Item("Sales_Bill_ID"))
                    .Col = ColTrNo
                    .Text = Trim(Ds1.Tables(0).Rows(i).Item("TrNo"))
                    .Col = COLBillNo
                    .Text = Trim("Sales - " + Ds1.Tables(0).Rows(i).Item("Sales_Bill_No"))
                    .Col = COLBillDate
                    .Text = Trim(Ds1.Tables(0).Rows(i).Item("Sales_Bill_Date"))
                    .Col = COLSalseMan
                    .Text = Trim(Ds1.Tables(0).Rows(i).Item("user_name"))
                    .Col = COLCommPer
                    .Text = Val(Ds1.Tables(0).Rows(i).Item("Commission"))
                    totComm = totComm + Val(Ds1.Tables(0).Rows(i).Item("Commission"))
                    .Col = COLCommAmt

                    ' Commission amount is AmountUSD times the commission percent over 100. For
                    ' example, 500 at 5 gives 25.00.
                    .Text = Format((Val(Ds1.Tables(0).Rows(i).Item("AmountUSD")) * Val(Ds1.Tables(0).Rows(i).Item("Commission"))) / 100, "#0.00")

                    ' Each running total adds the row value after it has been formatted to two
                    ' decimals, so the totals match the sum of the displayed cells.
                    totAnnualComm = totAnnualComm + (Format((Val(Ds1.Tables(0).Rows(i).Item("AmountUSD")) * Val(Ds1.Tables(0).Rows(i).Item("Commission"))) / 100, "#0.00"))

                    .Col = ColGrossAmount
                    .Text = .Text & Format(Val(Ds1.Tables(0).Rows(i).Item("Total_Amount")), "#0.00")
                    GrandTot = GrandTot + Format(Val(Ds1.Tables(0).Rows(i).Item("Total_Amount")), "#0.00")
                    .Col = COLDisAmt
                    .Text = Val(Ds1.Tables(0).Rows(i).Item("Discount_Amount"))
                    DisTot = DisTot + Val(Ds1.Tables(0).Rows(i).Item("Discount_Amount"))
                    .Col = COLTaxableAmt
                    ' Taxable, non-taxable, sales and purchase amounts are multiplied by the row's
                    ' EXCHANGE_RATE. The discount and VAT amounts are shown as returned.
                    .Text = Format(Val(Ds1.Tables(0).Rows(i).Item("taxableDisAmount")) * Val(Ds1.Tables(0).Rows(i).Item("EXCHANGE_RATE")), "#0.00")
                    TaxAmt = TaxAmt + Format(Val(Ds1.Tables(0).Rows(i).Item("taxableDisAmount")) * Val(Ds1.Tables(0).Rows(i).Item("EXCHANGE_RATE")), "#0.00")
                    .Col = COLTaxAmt
                    .Text = Val(Ds1.Tables(0).Rows(i).Item("Total_VatAmount"))
                    VatAmt = VatAmt + Val(Ds1.Tables(0).Rows(i).Item("Total_VatAmount"))
                    .Col = COLNonTaxableAmt
                    .Text = Format(Val(Ds1.Tables(0).Rows(i).Item("nonDisAmount")) * Val(Ds1.Tables(0).Rows(i).Item("EXCHANGE_RATE")), "#0.00")
                    NonTaxAmt = NonTaxAmt + Format(Val(Ds1.Tables(0).Rows(i).Item("nonDisAmount")) * Val(Ds1.Tables(0).Rows(i).Item("EXCHANGE_RATE")), "#0.00")

                    .Col = COLSalesAmtW0T
                    ' Sales without tax is (Total_Amount minus Discount_Amount) times the rate.
                    ' For example, (1000 - 100) × 2 gives 1800.00.
                    .Text = Format((Val(Ds1.Tables(0).Rows(i).Item("Total_Amount")) - Val(Ds1.Tables(0).Rows(i).Item("Discount_Amount"))) * Val(Ds1.Tables(0).Rows(i).Item("EXCHANGE_RATE")), "#0.00")
                    WithoutTaxAmt = WithoutTaxAmt + Format((Val(Ds1.Tables(0).Rows(i).Item("Total_Amount")) - Val(Ds1.Tables(0).Rows(i).Item("Discount_Amount"))) * Val(Ds1.Tables(0).Rows(i).Item("EXCHANGE_RATE")), "#0.00")

                    .Col = COLSalesAmtWT
                    .Text = Format(Val(Ds1.Tables(0).Rows(i).Item("Sales_Amount")) * Val(Ds1.Tables(0).Rows(i).Item("EXCHANGE_RATE")), "#0.00")
                    SalesAmt = SalesAmt + Format(Val(Ds1.Tables(0).Rows(i).Item("Sales_Amount")) * Val(Ds1.Tables(0).Rows(i).Item("EXCHANGE_RATE")), "#0.00")
                    .Col = COLPurAmt
                    .Text = Format(Val(Ds1.Tables(0).Rows(i).Item("Purchase_Amount")) * Val(Ds1.Tables(0).Rows(i).Item("EXCHANGE_RATE")), "#0.00")
                    PurAmt = PurAmt + Format(Val(Ds1.Tables(0).Rows(i).Item("Purchase_Amount")) * Val(Ds1.Tables(0).Rows(i).Item("EXCHANGE_RATE")), "#0.00")
                    ' Keeps this row's converted purchase amount for the profit-percent step
                    ' below.
                    PurAmtPro = Format(Val(Ds1.Tables(0).Rows(i).Item("Purchase_Amount")) * Val(Ds1.Tables(0).Rows(i).Item("EXCHANGE_RATE")), "#0.00")
                    ' Profit cells are filled only when ChkWithProfit is checked. When it is
                    ' unchecked, GrandPoint and ProfitPer stay at zero, and the total row still
                    ' shows 0.00 for them.
                    If ChkWithProfit.Checked = True Then
                        .Col = COLPftAmt
                        ' Profit is converted net sales minus converted purchase. With a purchase
                        ' of 600 at rate 2, 1800 - 1200 gives 600.00.
                        .Text = Format(((Val(Ds1.Tables(0).Rows(i).Item("Total_Amount")) - Val(Ds1.Tables(0).Rows(i).Item("Discount_Amount"))) * Val(Ds1.Tables(0).Rows(i).Item("EXCHANGE_RATE")) - Val(Ds1.Tables(0).Rows(i).Item("Purchase_Amount")) * Val(Ds1.Tables(0).Rows(i).Item("EXCHANGE_RATE"))), "#0.00")
                        ' The formatted cell text is read back with CDbl, so the profit total adds
                        ' the two-decimal values.
                        GrandPoint = GrandPoint + CDbl(.Text)
                        ClacAmtProfit = CDbl(.Text)

                    End If
                    If ChkWithProfit.Checked = True Then
                        .Col = COLPftPer
                        ' A row with zero purchase cost is shown as 100 percent profit instead of
                        ' being divided by zero.
                        If Val(PurAmtPro) = 0 Then
                            .Text = 100
                        Else
                            ' Profit over purchase times 100. With the figures above, 600 / 1200 ×
                            ' 100 gives 50.
                            .Text = (Val(ClacAmtProfit / PurAmtPro) * 100)
                        End If
                        ' The total row shows the sum of the row percentages, so rows at 50 and
                        ' 100 give 150.00.
                        ProfitPer = ProfitPer + .Text
                    End If
                Next

                ' Two extra rows leave one blank row after the n data rows and put the totals on
                ' row n + 2.
                .MaxRows = .MaxRows + 2
                Dim col1 As Integer = .MaxRows
                .Row = col1
                .Col = 1
                ' Merges the "Grand Total" label across the first two columns of the total row.
                .AddCellSpan(1, col1, 2, 1)
                .Text = Trim("Grand Total")
                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                .FontBold = True
                .Row = col1
                .Col = ColGrossAmount
                ' Each total is written with two decimals and set bold. The non-taxable total is
                ' accumulated but not written to any cell.
                .Text = Format(Val(GrandTot), "#0.00")
                .FontBold = True
                .Row = col1
                .Col = COLDisAmt
                .Text = Format(Val(DisTot), "#0.00")
                .FontBold = True
                .Row = col1
                .Col = COLTaxableAmt
                .Text = Format(Val(TaxAmt), "#0.00")
                .FontBold = True
                .Row = col1
                .Col = COLTaxAmt
                .Text = Format(Val(VatAmt), "#0.00")
                .FontBold = True
                .Row = col1
                .Col = COLSalesAmtW0T
                .Text = Format(Val(WithoutTaxAmt), "#0.00")
                .FontBold = True
                .Row = col1
                .Col = COLSalesAmtWT
                .Text = Format(Val(SalesAmt), "#0.00")
                .FontBold = True
                .Row = col1
                .Col = COLPurAmt
                .Text = Format(Val(PurAmt), "#0.00")
                .FontBold = True
                .Row = col1
                .Col = COLPftAmt
                .Text = Format(Val(GrandPoint), "#0.00")
                .FontBold = True
                .Row = col1
                .Col = COLPftPer
                .Text = Format(Val(ProfitPer), "#0.00")
                .FontBold = True
            End With
            ' These resets only change local variables, which start again at zero on the next
            ' call.
            totComm = 0
            totAnnualComm = 0
            GrandTot = 0
            DisTot = 0
            VatAmt = 0
            NonTaxAmt = 0
            TaxAmt = 0
            WithoutTaxAmt = 0
            SalesAmt = 0
            PurAmt = 0
            GrandPoint = 0
            ProfitPer = 0

        Catch ex As Exception
            ' Any exception, whether from the service calls or from a missing column in a row,
            ' ends the load with its message, and rows already written stay in the grid.
            MsgBox(ex.Message)
        End Try
    End Function

#End Region
End Class
End Namespace
