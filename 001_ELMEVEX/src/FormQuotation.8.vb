' Writes one quotation into the Excel worksheet held in the form's ws field, using data fetched
' from the WovenServ service. The export reads two tables from the returned DataSet. Table 0
' supplies a single header row with the company, customer, contact and total fields, and table 1
' supplies one row per line item. The sheet is filled top to bottom: the title in row 1, customer
' and contact details in rows 2 to 6, column headings in row 7, and items from row 8 on, followed
' by the totals block. ws must already point at an open worksheet before the call; any exception
' along the way is caught and shown in a message box.
Imports System.Data.OleDb
Imports Excel = Microsoft.Office.Interop.Excel
Imports vb = Microsoft.VisualBasic
Imports BarcodeLib
Namespace ELMEVEX
Partial Public Class FormQuotation
    Inherits System.Windows.Forms.Form

    Private Sub Exportb2b()
        Dim LiveFabricStock As Double = 0
        Dim vQuery As String
        Try
            Dim SfileName As String = ""
            Dim FileContent As String
            Dim xmlFileName As System.Xml.XmlDocument = New System.Xml.XmlDocument()
            Dim ObjService As New ELMEVEX.WovenServ.WovenService
            Dim param() As ELMEVEX.WovenServ.SqlParameter
            Dim OutStock As Double = 0
            Dim OutQty As Double = 0
            Dim InQty As Double = 0
            Dim AvailStock As Double = 0
            Dim AvailQty As Double = 0
            Dim ds As New DataSet()
            Dim rowsno As Integer
            Dim Slno As Integer
            Dim TempCol As Integer

            Dim qid As New ELMEVEX.WovenServ.SqlParameter
            qid.ParameterName = "@Quotation_Id"
            qid.DbType = ELMEVEX.WovenServ.DbType.Int64
            qid.Value = Val(TextboxQuotationNo.Tag)
            param = New ELMEVEX.WovenServ.SqlParameter() {qid}
            ' Val turns the Tag into a number before it is appended to the query, so a non-numeric
            ' Tag sends "Exec USP_Quotation_Print_Img 0", and a Tag of "12abc" sends 12.
            ds = ObjService.ExecuteQuery_DS("Exec USP_Quotation_Print_Img " & Val(TextboxQuotationNo.Tag).ToString)

            If ds.Tables.Count < 0 Then
                MsgBox("Records Not Found")
                Exit Sub
            End If
            If ds.Tables.Count > 0 Then
                ' Columns A to K all get width 28 first, and the calls below then override single
                ' columns, so any column not set again keeps 28.
                ws.Columns("A:K", Type.Missing).ColumnWidth = 28
                With ws
                    ' UsedRange is evaluated at this moment, so the font and white fill reach only
                    ' cells already in use on the sheet. That is why the ranges written later set
                    ' their font again.
                    .UsedRange.Font.Name = "Times New Roman"
                    .UsedRange.Interior.Color = System.Drawing.ColorTranslator.ToWin32(System.Drawing.Color.White)
                    .UsedRange.Font.Name = "Times New Roman"
                    .UsedRange.Interior.Color = System.Drawing.ColorTranslator.ToWin32(System.Drawing.Color.White)
                    ' COLQUANTITY and COLDutyLedger serve here as width values, and COLQUANTITY
                    ' and COLRate also serve as column indexes.
                    .Columns(1, Type.Missing).ColumnWidth = COLQUANTITY
                    .Columns(2, Type.Missing).ColumnWidth = 38
                    .Columns(3, Type.Missing).ColumnWidth = COLQUANTITY
                    .Columns(4, Type.Missing).ColumnWidth = COLQUANTITY
                    .Columns(5, Type.Missing).ColumnWidth = COLQUANTITY
                    .Columns(6, Type.Missing).ColumnWidth = COLQUANTITY
                    .Columns(7, Type.Missing).ColumnWidth = COLQUANTITY
                    .Columns(8, Type.Missing).ColumnWidth = COLQUANTITY
                    .Columns(9, Type.Missing).ColumnWidth = COLQUANTITY
                    .Columns(COLQUANTITY, Type.Missing).ColumnWidth = COLDutyLedger
                    .Columns(COLRate, Type.Missing).ColumnWidth = COLDutyLedger

                    .Cells(1, 3) = "QUOTATION"
                    ' Each BorderAround call in this method draws a thin gray frame, giving weight
                    ' xlThin, color index 48 and RGB 156,156,156 around one cell.
                    .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))


                    .Cells(1, 3) = "QUOTATION"
                    .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))


                    ' Every Rows(0) read needs at least one row in table 0. If it is empty, the
                    ' exception goes to the Catch below, which shows the error message, and the
                    ' export stops with the sheet partly written.
                    .Cells(1, 5) = Trim(ds.Tables(0).Rows(0).Item("Company_Name"))
                    .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    '  first line TopColor Region 
                    .Range("A1:I1").Font.Bold = True
                    ' Row 1 is the title band across columns A to I, the same nine columns used by
                    ' the item table.
                    .Range("A1:I1").Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.SteelBlue)
                    .Range("A1:I1").Font.Color = System.Drawing.ColorTranslator.ToOle(Color.White)
                    .Range("A1:I1").Font.Bold = True
                    .Range("A1:I1").Font.Name = "Times New Roman"


                    '  first Trade name TopColor Region 
                    .Range("A7:I7").Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.SteelBlue)
                    .Range("A7:I7").Font.Color = System.Drawing.ColorTranslator.ToOle(Color.White)
                    ' Row 7 is the heading row of the item table, and its font size reuses the
                    ' COLQUANTITY constant.
                    .Range("A7:I7").Font.Size = COLQUANTITY
                    .Range("A7:I7").Font.Bold = True
                    .Range("A2:I7").Font.Name = "Times New Roman"

                    ' Trim converts its argument to String, so a DBNull field throws here and ends
                    ' the export through the Catch.
                    .Cells(2, 2).Value = Trim(ds.Tables(0).Rows(0).Item("Customer_Name"))
                    .Cells(2, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                    .Cells(3, 2).Value = Trim(ds.Tables(0).Rows(0).Item("Address1"))
                    .Cells(3, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                    .Cells(4, 2).Value = Trim(ds.Tables(0).Rows(0).Item("Address2"))
                    .Cells(4, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                    ' The three fields are joined into one line, so City "X", Zip "Y" and State
                    ' "Z" produce "X-Y,Z".
                    .Cells(5, 2).Value = Trim(ds.Tables(0).Rows(0).Item("City")) & "-" & Trim(ds.Tables(0).Rows(0).Item("Zip_Code")) & "," & Trim(ds.Tables(0).Rows(0).Item("State"))
                    .Cells(5, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                    .Cells(6, 2).Value = "GSTIN : " & Trim(ds.Tables(0).Rows(0).Item("GSTNO")) & ", PAN : " & Trim(ds.Tables(0).Rows(0).Item("CustomerPanNo"))
                    .Cells(6, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                    ' Column 7 holds the labels and column 8 the matching values for rows 2 to 6,
                    ' beside the customer block in column 2.
                    .Cells(2, 7).Value = "Quotation NO/DATE:"
                    ' Trim turns the date field into text through the current culture's string
                    ' conversion before it is joined to the number.
                    .Cells(2, 8).Value = Trim(ds.Tables(0).Rows(0).Item("Quotation_No")) & "-Date:" & Trim(ds.Tables(0).Rows(0).Item("Quotation_Date"))
                    .Cells(2, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                    .Cells(3, 7).Value = "Contact Person"
                    .Cells(3, 8).Value = Trim(ds.Tables(0).Rows(0).Item("QContactPerson"))
                    .Cells(3, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                    .Cells(4, 7).Value = "CONTACT NO :"
                    .Cells(4, 8).Value = Trim(ds.Tables(0).Rows(0).Item("QContactNo"))
                    .Cells(4, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                    .Cells(5, 7).Value = "Department"
                    .Cells(5, 8).Value = Trim(ds.Tables(0).Rows(0).Item("department"))
                    .Cells(5, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                    .Cells(6, 7).Value = "Branch Name"
                    .Cells(6, 8).Value = Trim(ds.Tables(0).Rows(0).Item("Branch_Name"))
                    .Cells(6, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                    .Cells(7, 1) = "SNo"
                    .Cells(7, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(7, 2) = "Product Description"



                    .Cells(7, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(7, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                    .Cells(7, 3) = "HSNCODE"
                    .Cells(7, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(7, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                    .Cells(7, 4) = "UNIT"
                    .Cells(7, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(7, 5) = "QUANTITY"
                    .Cells(7, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(7, 6) = "RATE"
                    .Cells(7, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(7, 7) = "DISC %"
                    .Cells(7, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(7, 8) = "GST %"
                    .Cells(7, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(7, 9) = "AMOUNT"
                    .Cells(7, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    ' rowsno starts at the heading row and is raised before each write, so the
                    ' first item lands in row 8 and the totals follow the last item directly.
                    rowsno = 7
                    Slno = 0
                    ' The loop reads ds.Tables(1), which this count test does not guarantee
                    ' exists. A result with only one table makes the index throw, and the Catch
                    ' reports it after the headings are written.
                    If ds.Tables.Count > 0 Then
                        For Each Row1 As DataRow In ds.Tables(1).Rows
                            rowsno += 1
                            Slno += 1
                            ' DoEvents lets the form handle pending messages between rows, so the
                            ' window keeps repainting, and user actions can also run while the
                            ' export is in progress.
                            Application.DoEvents()


                            .Cells(rowsno, 1).Value = Slno
                            .Cells(rowsno, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(rowsno, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                            ' The description, HSN code, GST percentage and amount go to the cell
                            ' as the raw field values, while quantity and unit go through Trim and
                            ' become text.
                            .Cells(rowsno, 2).Value = Row1.Item("Product_Details_Description")
                            .Cells(rowsno, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(rowsno, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                            .Cells(rowsno, 3).Value = Row1.Item("PHSNCode")
                            .Cells(rowsno, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(rowsno, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                            .Cells(rowsno, 4).Value = Trim(Row1.Item("UOM_Description"))
                            .Cells(rowsno, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(rowsno, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                            .Cells(rowsno, 5).Value = Trim(Row1.Item("Quantity"))
                            .Cells(rowsno, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(rowsno, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                            ' The flag only chooses the decimal places shown for the rate. A rate
                            ' of 12.5 becomes "12.500" with "0.000" when the flag is "Y", and
                            ' "12.50" with "0.00" otherwise.
                            If ThreedigitsReqinSales = "Y" Then
                                .Cells(rowsno, 6).Value = Format(Val(Row1.Item("Rate")), "#0.000")
                                .Cells(rowsno, 6).NumberFormat = "0.000"
                            Else
                                .Cells(rowsno, 6).Value = Format(Val(Row1.Item("Rate")), "#0.00")
                                .Cells(rowsno, 6).NumberFormat = "0.00"
                            End If
                            .Cells(rowsno, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(rowsno, 6).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                            ' Discount always uses two decimals, whatever the three-digit flag
                            ' says.
                            .Cells(rowsno, 7).Value = Format(Val(Row1.Item("DisPer")), "#0.00") 'Discount
                            .Cells(rowsno, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))


                            .Cells(rowsno, 8).Value = Row1.Item("Vat_Percentage")
                            .Cells(rowsno, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                            .Cells(rowsno, 9).Value = Row1.Item("Amount")
                            .Cells(rowsno, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))


                        Next
                        TempCol = 7

                        ' The totals sit in columns 8 and 9 without borders, with labels on the
                        ' left and values on the right. All of them come from the single row of
                        ' table 0, not from summing the item rows.
                        rowsno += 1
                        .Cells(rowsno, 8) = "Gross Amount"
                        .Cells(rowsno, 9) = Format(Val(ds.Tables(0).Rows(0).Item("TotalAmount")), "#0.00")

                        rowsno += 1
                        .Cells(rowsno, 8) = "Discount Amount"
                        .Cells(rowsno, 9) = Format(Val(ds.Tables(0).Rows(0).Item("Discount_Amount")), "#0.00")

                        ' A match between the company's state code and the trimmed state code on
                        ' the form writes two tax rows, CGST and SGST; any other value writes one
                        ' IGST row. With three items the rows are 11 Gross, 12 Discount, 13 CGST,
                        ' 14 SGST, 15 Cess, 16 Round Off and 17 Net. With IGST the block ends at
                        ' row 16.
                        If gblCompDet.StateCode = Trim(txtStateCode.Text) Then
                            rowsno += 1
                            .Cells(rowsno, 8) = "CGST Amount"
                            .Cells(rowsno, 9) = Format(Val(ds.Tables(0).Rows(0).Item("CGST")), "#0.00")
                            rowsno += 1
                            .Cells(rowsno, 8) = "SGST Amount"
                            .Cells(rowsno, 9) = Format(Val(ds.Tables(0).Rows(0).Item("SGSTAmt")), "#0.00")
                        Else
                            rowsno += 1
                            .Cells(rowsno, 8) = "IGST Amount"
                            .Cells(rowsno, 9) = Format(Val(ds.Tables(0).Rows(0).Item("IGSTAmt")), "#0.00")
                        End If


                        rowsno += 1

                        ' The Cess label is filled from the ExciseAmt field.
                        .Cells(rowsno, 8) = "Cess Amount"
                        .Cells(rowsno, 9) = Format(Val(ds.Tables(0).Rows(0).Item("ExciseAmt")), "#0.00")
                        rowsno += 1
                        ' The label places the RoundOff field inside the brackets, and the
                        ' signed-off value goes in column 9 from RoundOffAmt.
                        .Cells(rowsno, 8) = "Round Off(" + ds.Tables(0).Rows(0).Item("RoundOff") + ")"
                        .Cells(rowsno, 9) = Format(Val(ds.Tables(0).Rows(0).Item("RoundOffAmt")), "#0.00")
                        rowsno += 1
                        .Cells(rowsno, 8) = "Net Amount(INR)"
                        .Cells(rowsno, 9) = Format(Val(ds.Tables(0).Rows(0).Item("NetAmount")), "#0.00")

                    End If
                End With
            End If


            Exit Sub
        Catch ex As Exception
            ' Only the message is shown; whatever was already written to the sheet stays there.
            MsgBox(ex.Message)

        End Try


    End Sub
End Class
End Namespace
