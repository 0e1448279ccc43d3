' Exports one company's or all companies' B2C sales for the chosen date range into the cells of ws
' as a fixed eleven-column layout. Exportb2C builds a SQL filter string from the form's controls
' and passes it as the single parameter of the ExportToB2C procedure. It turns the XML result back
' into a DataSet with GetDataSet. Rows 1 to 4 take a title, summary labels, summary values and
' column headings. Rows from 5 down take the detail rows, but only when a second result table is
' returned. Any failure along the way ends the export and shows the exception text in a message
' box.
Imports Excel = Microsoft.Office.Interop.Excel 
Imports Microsoft.Office.Interop
Namespace ELMEVEX
Partial Public Class FrmExcelExport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads ds.Tables(0).Rows(0) in both branches, so the procedure must return at least one
    ''' summary row. With no row, the indexer throws, the Catch shows the message, and the cells
    ''' written so far stay as they are.
    ''' </summary>
    Private Sub Exportb2C()
        Try

            Dim iRecord As Double = 0, strCond As String = "", strXMLRep, XMLString As String
            Dim xmlDoc As New Xml.XmlDocument
            Dim DbService As New WovenServ.WovenService
            Dim dbParams(0) As WovenServ.SqlParameter
            Dim ds, dsrec As New DataSet
            Dim dbParam As New WovenServ.SqlParameter

            ' A Tag that Val reads as 0 adds no company condition, so every company in the date
            ' range is exported. Any other numeric Tag is appended as an unquoted number, for
            ' example " and  Sbh.Company_Id=3".
            If Val(TextBoxCompany.Tag) <> 0 Then strCond = strCond + " and  Sbh.Company_Id=" + TextBoxCompany.Tag.ToString


            ' Style 112 turns Sales_Bill_Date into an eight-character yyyymmdd string, so BETWEEN
            ' compares strings. The bounds from DtToYMD must use the same layout for the range to
            ' match by date. Both ends are inclusive, so a bill dated on the To date is included.
            strCond = strCond + " and  convert(varchar(10),sbh.Sales_Bill_Date,112) between '" + DtToYMD(DateTimePickerFromDate.Value) + "' and '" + DtToYMD(DateTimePickerToDate.Value) + "'"

            ' The whole filter, with its leading " and ", travels as one string parameter, and the
            ' procedure appends it to its own WHERE clause.
            dbParam.ParameterName = "@Strcond"
            dbParam.DbType = WovenServ.DbType.String
            dbParam.Value = strCond
            dbParams(0) = dbParam

            ' The service returns the DataSet as an XML node. OuterXml serialises it so GetDataSet
            ' can rebuild the tables. Table 0 holds the summary totals and table 1, when present,
            ' holds the invoice rows.
            XMLString = DbService.FillDatasetFromProcedure("ExportToB2C", dbParams).OuterXml
            ds = GetDataSet(XMLString)


            ' Fewer than two tables means the detail table is missing. This branch writes the same
            ' header block as the Else branch but no detail rows and no total taxable value in J2
            ' and J3.
            If ds.Tables.Count < 2 Then

                ' All eleven columns are first set to 28. The per-column blocks below then narrow
                ' B, F and G to 15 and C to 18, while the rest keep 28.
                ws.Columns("A:K").ColumnWidth = 28

                With ws
                    ' UsedRange covers only cells already in use at this point. The font and white
                    ' fill therefore do not reach cells written later in this method.
                    .UsedRange.Font.Name = "Times New Roman"
                    .UsedRange.Interior.Color = ColorTranslator.ToWin32(Color.White)
                End With
                With ws.Columns(1)
                    .ColumnWidth = 28
                End With
                With ws.Columns(2)

                    .ColumnWidth = 15
                End With
                With ws.Columns(3)
                    .ColumnWidth = 18
                End With
                With ws.Columns(4)
                    .ColumnWidth = 28
                End With
                With ws.Columns(5)
                    .ColumnWidth = 28
                End With
                With ws.Columns(6)
                    .ColumnWidth = 15
                End With
                With ws.Columns(7)
                    .ColumnWidth = 15
                End With
                With ws.Columns(8)
                    .ColumnWidth = 28
                End With
                With ws.Columns(9)
                    .ColumnWidth = 28
                End With
                With ws.Columns(10)
                    .ColumnWidth = 28
                End With
                With ws.Columns(11)
                    .ColumnWidth = 28
                End With
                ' The layout is a title in A1, summary labels in row 2, summary values in row 3,
                ' column headings in row 4, and invoice rows from row 5.
                ws.Cells(1, 1) = "Summary For B2C(4)"
                ' Each bordered cell gets a thin outline: line style left at its default, colour
                ' index 48, and an explicit RGB grey of 156,156,156.
                ws.Cells(1, 1).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ' Rows 2 and 4 hold labels and headings in bold 10 point. Row 3 holds the plain 11
                ' point summary values.
                With ws.Range("A2:K2", Type.Missing)
                    .Font.Size = 10
                    .Font.Bold = True
                    .Font.Name = "Times New Roman"
                End With
                With ws.Range("A3:K3", Type.Missing)
                    .Font.Size = 11
                    .Font.Bold = False
                    .Font.Name = "Times New Roman"
                End With
                With ws.Range("A4:K4", Type.Missing)
                    .Font.Size = 10
                    .Font.Bold = True
                    .Font.Name = "Times New Roman"
                End With

                ws.Cells(2, 1) = "NO. OF RECIPIENTS"
                ws.Cells(2, 1).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ' The count is written as trimmed text rather than a number. CStr raises an
                ' exception on a DBNull value, which ends the export through the Catch.
                ws.Cells(3, 1).Value = Trim(CStr(ds.Tables(0).Rows(0).Item("TotalRecipients")))
                ws.Cells(3, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                ws.Cells(2, 2) = "NO.OF INVOICE"
                ws.Cells(2, 2).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(3, 2).Value = Trim(CStr(ds.Tables(0).Rows(0).Item("Totalinvoice")))
                ws.Cells(3, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                ws.Cells(2, 4) = "TOTAL INVOICE VALUE "
                ws.Cells(2, 4).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ' Val reads the leading numeric part of the value and Format rounds it to two
                ' decimals. For example, 1234.5 becomes "1234.50", and a value Val cannot read
                ' becomes "0.00".
                ws.Cells(3, 4).Value = Format(Val(ds.Tables(0).Rows(0).Item("TotalValue")), "#0.00")
                ws.Cells(3, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                ' Column K carries the cess total in row 3. Column J stays empty here, because the
                ' taxable total can only be summed from detail rows.
                ws.Cells(2, 11) = "TOTAL CESS"
                ws.Cells(2, 11).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(3, 11).Value = Format(Val(ds.Tables(0).Rows(0).Item("CessAmount")), "#0.00")
                ws.Cells(3, 11).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight


                ws.Cells(4, 1) = "GSTIN/UIN RECIPIENTS"
                ws.Cells(4, 1).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(4, 2) = "INVOICE NO"
                ws.Cells(4, 2).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ws.Cells(4, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                ws.Cells(4, 3) = "INVOICE DATE"
                ws.Cells(4, 3).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(4, 4) = "INVOICE VALUE"
                ws.Cells(4, 4).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(4, 5) = "PLACE OF SUPPLY"
                ws.Cells(4, 5).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(4, 6) = "REVERSE CHARGE"
                ws.Cells(4, 6).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(4, 7) = "INVOICE TYPE"
                ws.Cells(4, 7).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(4, 8) = "E-COMMERCE GSTIN"
                ws.Cells(4, 8).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(4, 9) = "RATE"
                ws.Cells(4, 9).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(4, 10) = "TAXABLE VALUE"
                ws.Cells(4, 10).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(4, 11) = "CESS AMOUNT"
                ws.Cells(4, 11).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
            Else

                ' Same header block as the first branch, repeated so that this branch can go on to
                ' append the detail rows beneath row 4.
                ws.Columns("A:K").ColumnWidth = 28

                With ws
                    .UsedRange.Font.Name = "Times New Roman"
                    .UsedRange.Interior.Color = ColorTranslator.ToWin32(Color.White)
                End With
                With ws.Columns(1)
                    .ColumnWidth = 28
                End With
                With ws.Columns(2)

                    .ColumnWidth = 15
                End With
                With ws.Columns(3)
                    .ColumnWidth = 18
                End With
                With ws.Columns(4)
                    .ColumnWidth = 28
                End With
                With ws.Columns(5)
                    .ColumnWidth = 28
                End With
                With ws.Columns(6)
                    .ColumnWidth = 15
                End With
                With ws.Columns(7)
                    .ColumnWidth = 15
                End With
                With ws.Columns(8)
                    .ColumnWidth = 28
                End With
                With ws.Columns(9)
                    .ColumnWidth = 28
                End With
                With ws.Columns(10)
                    .ColumnWidth = 28
                End With
                With ws.Columns(11)
                    .ColumnWidth = 28
                End With
                ws.Cells(1, 1) = "Summary For B2C(4)"
                ws.Cells(1, 1).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                With ws.Range("A2:K2", Type.Missing)
                    .Font.Size = 10
                    .Font.Bold = True
                    .Font.Name = "Times New Roman"
                End With
                With ws.Range("A3:K3", Type.Missing)
                    .Font.Size = 11
                    .Font.Bold = False
                    .Font.Name = "Times New Roman"
                End With
                With ws.Range("A4:K4", Type.Missing)
                    .Font.Size = 10
                    .Font.Bold = True
                    .Font.Name = "Times New Roman"
                End With

                ws.Cells(2, 1) = "NO. OF RECIPIENTS"
                ws.Cells(2, 1).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(3, 1).Value = Trim(CStr(ds.Tables(0).Rows(0).Item("TotalRecipients")))
                ws.Cells(3, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                ws.Cells(2, 2) = "NO.OF INVOICE"
                ws.Cells(2, 2).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(3, 2).Value = Trim(CStr(ds.Tables(0).Rows(0).Item("Totalinvoice")))
                ws.Cells(3, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                ws.Cells(2, 4) = "TOTAL INVOICE VALUE "
                ws.Cells(2, 4).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(3, 4).Value = Format(Val(ds.Tables(0).Rows(0).Item("TotalValue")), "#0.00")
                ws.Cells(3, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                ws.Cells(2, 11) = "TOTAL CESS"
                ws.Cells(2, 11).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(3, 11).Value = Format(Val(ds.Tables(0).Rows(0).Item("CessAmount")), "#0.00")
                ws.Cells(3, 11).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight


                ws.Cells(4, 1) = "GSTIN/UIN RECIPIENTS"
                ws.Cells(4, 1).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(4, 2) = "INVOICE NO"
                ws.Cells(4, 2).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ws.Cells(4, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                ws.Cells(4, 3) = "INVOICE DATE"
                ws.Cells(4, 3).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(4, 4) = "INVOICE VALUE"
                ws.Cells(4, 4).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(4, 5) = "PLACE OF SUPPLY"
                ws.Cells(4, 5).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(4, 6) = "REVERSE CHARGE"
                ws.Cells(4, 6).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(4, 7) = "INVOICE TYPE"
                ws.Cells(4, 7).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(4, 8) = "E-COMMERCE GSTIN"
                ws.Cells(4, 8).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(4, 9) = "RATE"
                ws.Cells(4, 9).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(4, 10) = "TAXABLE VALUE"
                ws.Cells(4, 10).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(4, 11) = "CESS AMOUNT"
                ws.Cells(4, 11).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))


                ' iRow starts at the heading row and is incremented before each write, so the
                ' first invoice lands in row 5 and the n-th invoice in row 4 + n.
                Dim iRow As Integer = 4
                Dim RowE As DataRow
                For Each RowE In ds.Tables(1).Rows
                    iRow += 1
                    ' DoEvents lets the form process pending window messages between rows, so the
                    ' window keeps repainting during a long export. It also means form events can
                    ' run while this loop is still in progress.
                    Application.DoEvents()
                    ws.Cells(iRow, 1).Value = RowE.Item("GSTNo")
                    ws.Cells(iRow, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(iRow, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                    ' The invoice number goes into a cell formatted as text, so it is kept as
                    ' stored (leading zeros too) rather than as a number.
                    ws.Cells(iRow, 2).NumberFormat = "@"
                    ws.Cells(iRow, 2).Value = RowE.Item("Invoice_No").ToString()

                    ws.Cells(iRow, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(iRow, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                    ' The display format is set before the value, so the date from Sales_Bill_Date
                    ' appears as day/month/year whatever the regional default.
                    ws.Cells(iRow, 3).NumberFormat = "dd/MM/yyyy"
                    ws.Cells(iRow, 3).Value = RowE.Item("Sales_Bill_Date")
                    ws.Cells(iRow, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(iRow, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                    ' The amount is rounded to two decimals as a string. The "0.00" number format
                    ' then keeps two decimals visible when Excel stores the cell as a number.
                    ws.Cells(iRow, 4).Value = Format(Val(RowE.Item("Net_Amount")), "#0.00")
                    ws.Cells(iRow, 4).NumberFormat = "0.00"
                    ws.Cells(iRow, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(iRow, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    ws.Cells(iRow, 5).Value = RowE.Item("PlaceofSupply")
                    ws.Cells(iRow, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    ws.Cells(iRow, 6).Value = RowE.Item("ReverseCharge")
                    ws.Cells(iRow, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    ws.Cells(iRow, 7).Value = RowE.Item("Invoice_Type")
                    ws.Cells(iRow, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    ws.Cells(iRow, 8).Value = RowE.Item("E_Commerce_GSTIN")
                    ws.Cells(iRow, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    ' Rate, taxable value and cess follow the same pattern as the invoice value:
                    ' rounded to two decimals by Format, shown with a 0.00 format, and
                    ' right-aligned.
                    ws.Cells(iRow, 9).Value = Format(Val(RowE.Item("GSTPer")), "#0.00")
                    ws.Cells(iRow, 9).NumberFormat = "0.00"
                    ws.Cells(iRow, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(iRow, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    ws.Cells(iRow, 10).Value = Format(Val(RowE.Item("TaxableValue")), "#0.00")
                    ws.Cells(iRow, 10).NumberFormat = "0.00"
                    ws.Cells(iRow, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(iRow, 10).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    ' Each taxable value is rounded to two decimals before it is added, so the
                    ' total is the sum of the figures shown. For example, 100.456 and 50.004 add
                    ' as 100.46 + 50.00 = 150.46, not as 150.46 from the unrounded sum.
                    iRecord = iRecord + CDbl(Format(Val(RowE.Item("TaxableValue")), "#0.00"))

                    ' The CESS AMOUNT column is filled from the ExciseAmt field of each row.
                    ws.Cells(iRow, 11).Value = Format(Val(RowE.Item("ExciseAmt")), "#0.00")
                    ws.Cells(iRow, 11).NumberFormat = "0.00"
                    ws.Cells(iRow, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(iRow, 11).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                Next
                ' The taxable total comes from the loop above and not from table 0. It is written
                ' only after all rows are done, and it is 0 when table 1 has no rows.
                ws.Cells(2, 10) = "TOTAL TAXABLE VAL"
                ws.Cells(2, 10).borderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(3, 10).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                ws.Cells(3, 10).NumberFormat = "0.00"
                ' Unlike the other summary values, iRecord is written as a Double, so the cell
                ' holds a number that the 0.00 format displays.
                ws.Cells(3, 10).Value = iRecord


            End If
        Catch ex As Exception
            ' Any failure only shows the exception text. The method returns normally, leaving
            ' whatever was already written in the cells.
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
End Namespace
