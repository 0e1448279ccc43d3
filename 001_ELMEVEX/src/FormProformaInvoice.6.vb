' Exports the proforma invoice for the quotation id held in the quotation number box into a
' spreadsheet layout. Exportb2b calls a stored procedure through the WovenService client and
' rebuilds a DataSet from the XML it returns. If nothing comes back, it stops with a message. The
' first row of the first result table supplies the company, customer, reference and total fields,
' and each row of the second table becomes one bordered item line under the heading at row 7. A
' block of totals follows the last item, and any exception along the way is shown to the user in a
' message box.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Xml
Imports System.Data
Imports System.Data.SqlClient
Imports System.Resources
Imports System.Object
Imports System.Math
Imports excel = Microsoft.Office.Interop.Excel
Imports System.IO.Ports
Imports System.Drawing.Printing
Imports Barcode
Imports BarcodeLib


Namespace ELMEVEX
Partial Public Class FormProformaInvoice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the header, the item grid and then the totals, in that order, because each section's
    ''' row position depends on where the one before it ended.
    ''' </summary>
    Private Sub Exportb2b()

        Dim Quantity As Double = 0

        Dim strHSNCode As String = ""

        Try
            Dim strXML As String
            Dim doc As New XmlDocument

            Dim WovenService As New WovenServ.WovenService()
            Dim params(0) As WovenServ.SqlParameter

            Dim TotalGrossAmount As Double = 0
            Dim TotalDiscountAmount As Double = 0
            Dim TotalVatAmt As Double = 0
            Dim TotalAmount As Double = 0
            Dim TotalRoundOff As Double = 0

            Dim DS1 As New DataSet

            params(0) = New WovenServ.SqlParameter
            params(0).ParameterName = "@Quotation_Id"
            params(0).DbType = WovenServ.DbType.Int64
            ' Val turns the Tag text into a number and gives 0 for an empty or non-numeric Tag, so
            ' a blank Tag sends 0 to the procedure instead of raising an error.
            params(0).Value = Val(TextboxQuotationNo.Tag)
            ' The service returns an XML node whose OuterXml is handed to modCommon.GetDataSet to
            ' rebuild a DataSet; the code below relies on tables 0 and 1 of that result.
            strXML = WovenService.FillDatasetFromProcedure("USP_ProfomaInvoice_Print", params).OuterXml 'Filling DS1 with values in DB
            DS1 = modCommon.GetDataSet(strXML, "")

            ' The method exits before any cell is touched when the first table is missing or
            ' empty. A quotation that has header data but no item rows still produces a sheet with
            ' an empty item grid followed by the totals.
            If DS1.Tables.Count = 0 OrElse DS1.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Sub
            End If

            If DS1.Tables.Count > 0 Then
                ' A blanket width is set first, and the per-column widths set in the With block
                ' then replace it for each listed column, with column 3 widened to 38 for product
                ' descriptions.
                ws.Columns("A:K").ColumnWidth = 28
                With ws
                    .UsedRange.Font.Name = "Times New Roman"
                    .UsedRange.Interior.Color = ColorTranslator.ToWin32(Color.White)
                    .UsedRange.Font.Name = "Times New Roman"
                    .UsedRange.Interior.Color = ColorTranslator.ToWin32(Color.White)
                    .Columns.Item(1).ColumnWidth = COLMRP
                    .Columns.Item(2).ColumnWidth = COLMRP
                    .Columns.Item(3).ColumnWidth = 38
                    .Columns.Item(4).ColumnWidth = COLMRP
                    .Columns.Item(5).ColumnWidth = COLMRP
                    .Columns.Item(6).ColumnWidth = COLMRP
                    .Columns.Item(7).ColumnWidth = COLMRP
                    .Columns.Item(8).ColumnWidth = COLMRP
                    .Columns.Item(9).ColumnWidth = COLDisAmt
                    .Columns.Item(COLMRP).ColumnWidth = COLDisAmt
                    .Columns.Item(COLQUANTITY).ColumnWidth = COLDisAmt
                    ' Row 1 is the title band, with the title in column 3 and the company name in
                    ' column 5, both styled through the A1:J1 range below.
                    .Cells(1, 3) = "PROFORMA INVOICE"
                    .Cells(1, 1).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(1, 5) = Trim(DS1.Tables(0).Rows(0)("Company_Name"))
                    .Cells(1, 1).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Range("A1:J1").Font.Bold = True
                    .Range("A1:J1").Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.SteelBlue)
                    .Range("A1:J1").Font.Color = System.Drawing.ColorTranslator.ToOle(Color.White)
                    .Range("A1:J1").Font.Bold = True
                    .Range("A1:J1").Font.Name = "Times New Roman"
                    .Range("A7:J7").Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.SteelBlue)
                    .Range("A7:J7").Font.Color = System.Drawing.ColorTranslator.ToOle(Color.White)
                    .Range("A7:J7").Font.Size = COLMRP
                    .Range("A7:J7").Font.Bold = True
                    .Range("A7:J7").Font.Name = "Times New Roman"
                    ' Rows 2 to 6 hold the customer address block in column 2 and labelled
                    ' reference fields in columns 7 and 8. Trim throws on a DBNull column value,
                    ' which the Catch reports, so the sheet is then filled only up to that cell.
                    .Cells(2, 2).Value = Trim(DS1.Tables(0).Rows(0)("Customer_Name"))
                    .Cells(2, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                    .Cells(3, 2).Value = Trim(DS1.Tables(0).Rows(0)("Address1"))
                    .Cells(3, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                    .Cells(4, 2).Value = Trim(DS1.Tables(0).Rows(0)("Address2"))
                    .Cells(4, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                    ' Joins city, zip, state and state code into one line, so City "X", Zip_Code
                    ' "100", State "Y" and StateCode "01" give "X-100,Y-Code :01".
                    .Cells(5, 2).Value = Trim(DS1.Tables(0).Rows(0)("City")) + "-" + Trim(DS1.Tables(0).Rows(0)("Zip_Code")) + "," + Trim(DS1.Tables(0).Rows(0)("State")) + "-Code :" + Trim(DS1.Tables(0).Rows(0)("StateCode"))
                    .Cells(5, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                    .Cells(6, 2).Value = "GSTIN : " + Trim(DS1.Tables(0).Rows(0)("GSTNO"))
                    .Cells(6, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                    .Cells(2, 7).Value = "PI NO/DATE:"
                    .Cells(2, 8).Value = Trim(DS1.Tables(0).Rows(0)("Quotation_No")) + "/" + Trim(DS1.Tables(0).Rows(0)("Quotation_Date"))
                    .Cells(2, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                    .Cells(3, 7).Value = "SALES INVOICE REF/DATE:"
                    .Cells(3, 8).Value = Trim(DS1.Tables(0).Rows(0)("Sales_Bill_No")) + "-" + Trim(DS1.Tables(0).Rows(0)("Sales_Bill_Date"))
                    .Cells(3, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                    .Cells(4, 7).Value = "Representative Name"
                    .Cells(4, 8).Value = Trim(DS1.Tables(0).Rows(0)("RepresentativeName"))
                    .Cells(4, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                    .Cells(5, 7).Value = "Payment Mode"
                    .Cells(5, 8).Value = Trim(DS1.Tables(0).Rows(0)("Paymode"))
                    .Cells(5, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                    .Cells(6, 7).Value = "Branch Name"
                    .Cells(6, 8).Value = Trim(DS1.Tables(0).Rows(0)("Branch_Name"))
                    .Cells(6, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                    ' Row 7 is the column heading row, already styled through A7:J7, so item rows
                    ' start at row 8.
                    .Cells(7, 1) = "SNo"
                    .Cells(7, 1).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(7, 2) = "DCNo"
                    .Cells(7, 2).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(7, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                    .Cells(7, 3) = "Product Description"
                    .Cells(7, 3).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(7, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                    .Cells(7, 4) = "HSNCODE"
                    .Cells(7, 4).BorderAround(, 2, 48, RGB(156, 156, 156))

                    .Cells(7, 5) = "UNIT"
                    .Cells(7, 5).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(7, 6) = "QUANTITY"
                    .Cells(7, 6).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(7, 7) = "RATE"
                    .Cells(7, 7).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(7, 8) = "DISC %"
                    .Cells(7, 8).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(7, 9) = "GST %"
                    .Cells(7, 9).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(7, COLMRP) = "AMOUNT"
                    .Cells(7, COLMRP).BorderAround(, 2, 48, RGB(156, 156, 156))

                    ' row tracks the last sheet row written and i the serial number, so after n
                    ' items row equals 7 + n and i equals n.
                    Dim row As Int32 = 7
                    Dim i As Int32 = 0
                    If DS1.Tables.Count > 0 Then
                        ' Item lines come from the second result table, while the header and
                        ' totals read row 0 of the first table.
                        For Each drow As DataRow In DS1.Tables(1).Rows
                            'Filling the Item Details.
                            row = row + 1
                            i = i + 1
                            ' DoEvents lets the form repaint and handle input between item rows
                            ' while a long export runs.
                            Application.DoEvents()
                            .Cells(row, 1).Value = i
                            .Cells(row, 1).BorderAround(, 2, 48, RGB(156, 156, 156))
                            .Cells(row, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                            .Cells(row, 2).Value = drow("DCNO")
                            .Cells(row, 2).BorderAround(, 2, 48, RGB(156, 156, 156))
                            .Cells(row, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                            .Cells(row, 3).Value = drow("Product_Details_Description")
                            .Cells(row, 3).BorderAround(, 2, 48, RGB(156, 156, 156))
                            .Cells(row, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                            .Cells(row, 4).Value = Trim(drow("PHSNCode"))
                            .Cells(row, 4).BorderAround(, 2, 48, RGB(156, 156, 156))
                            .Cells(row, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                            .Cells(row, 5).Value = Trim(drow("UOM_Description"))
                            .Cells(row, 5).BorderAround(, 2, 48, RGB(156, 156, 156))
                            .Cells(row, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                            ' Format rounds to two decimals and produces text, so a quantity of
                            ' 3.456 is written as "3.46". NumberFormat keeps the displayed value
                            ' at two places.
                            .Cells(row, 6).Value = Format(Val(drow("Quantity")), "#0.00")
                            .Cells(row, 6).NumberFormat = "0.00"
                            .Cells(row, 6).BorderAround(, 2, 48, RGB(156, 156, 156))
                            .Cells(row, 6).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight


                            ' Only the exact string "Y" switches the rate to three decimals, so
                            ' 12.3456 shows as "12.346" instead of "12.35".
                            If ThreedigitsReqinSales = "Y" Then
                                .Cells(row, 7).Value = Format(Val(drow("Rate")), "#0.000")
                                .Cells(row, 7).NumberFormat = "0.000"

                            Else
                                .Cells(row, 7).Value = Format(Val(drow("Rate")), "#0.00")
                                .Cells(row, 7).NumberFormat = "0.00"

                            End If

                            .Cells(row, 7).BorderAround(, 2, 48, RGB(156, 156, 156))

                            ' Discount percentage, GST percentage and amount are written as
                            ' returned, without Format, so their display follows the cell's
                            ' existing number format.
                            .Cells(row, 8).Value = drow("DisPer")
                            .Cells(row, 8).BorderAround(, 2, 48, RGB(156, 156, 156))

                            .Cells(row, 9).Value = drow("Vat_Percentage")
                            .Cells(row, 9).BorderAround(, 2, 48, RGB(156, 156, 156))

                            .Cells(row, COLMRP).Value = drow("Amount")
                            .Cells(row, COLMRP).BorderAround(, 2, 48, RGB(156, 156, 156))

                        Next

                        ' Summary labels go in column 9 and their values in the COLMRP column, one
                        ' row each, continuing directly under the last item line.
                        Dim Bold As Integer = 2
                        row = row + 1
                        .Cells(row, 9) = "Gross Amount"
                        .Cells(row, COLMRP) = Format(Val(DS1.Tables(0).Rows(0)("TotalAmount")), "#0.00")
                        row = row + 1
                        .Cells(row, 9) = "Discount Amount"
                        .Cells(row, COLMRP) = Format(Val(DS1.Tables(0).Rows(0)("Discount_Amount")), "#0.00")
                        ' When the company's state code equals the trimmed state code box, the tax
                        ' is shown as two rows, CGST and SGST. Any mismatch gives a single IGST
                        ' row. With 3 items, Gross lands at row 11, Discount at 12, CGST at 13,
                        ' SGST at 14, Cess at 15, Round Off at 16 and Net at 17. In the IGST case,
                        ' Cess moves up to 14 and Net to 16.
                        If gblCompDet.StateCode = Trim(txtStateCode.Text) Then
                            row = row + 1
                            .Cells(row, 9) = "CGST Amount"
                            .Cells(row, COLMRP) = Format(Val(DS1.Tables(0).Rows(0)("CGST")), "#0.00")
                            row = row + 1
                            .Cells(row, 9) = "SGST Amount"
                            .Cells(row, COLMRP) = Format(Val(DS1.Tables(0).Rows(0)("SGSTAmt")), "#0.00")

                        Else
                            row = row + 1
                            .Cells(row, 9) = "IGST Amount"
                            .Cells(row, COLMRP) = Format(Val(DS1.Tables(0).Rows(0)("IGSTAmt")), "#0.00")
                        End If
                        row = row + 1
                        .Cells(row, 9) = "Cess Amount"
                        .Cells(row, COLMRP) = Format(Val(DS1.Tables(0).Rows(0)("ExciseAmt")), "#0.00")
                        row = row + 1
                        ' The label shows the RoundOff field's text in brackets, and the value
                        ' beside it comes from the separate RoundOffAmt field.
                        .Cells(row, 9) = "Round Off(" + DS1.Tables(0).Rows(0)("RoundOff") + ")"
                        .Cells(row, COLMRP) = Format(Val(DS1.Tables(0).Rows(0)("RoundOffAmt")), "#0.00")
                        row = row + 1
                        .Cells(row, 9) = "Net Amount(INR)"
                        .Cells(row, COLMRP) = Format(Val(DS1.Tables(0).Rows(0)("NetAmount")), "#0.00")

                        ' Leaves row one past the Net Amount line; nothing more is written after
                        ' it.
                        row = row + 1

                    End If

                End With

            End If


        Catch ex As Exception
            ' Any failure, whether in the service call, the XML rebuild, a missing column or a
            ' DBNull value, is only shown as its message. Cells already written stay in place.
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
End Namespace
