' Fills the worksheet ws with the "Summary For CDNUR(9B)" sheet for notes whose return date falls
' in the chosen date range, optionally limited to one company. ExportCDNUR builds a SQL condition
' string from the form's controls and passes it as the only parameter to the "ExportToCDNUR"
' procedure through the web service. It then turns the returned XML into a DataSet with
' GetDataSet. The first table supplies the summary figures in row 3, and a second table, when
' present, supplies one detail row per note from row 5 down. The running TotalValue links the
' detail loop to the "Total Taxable Value" cell written last.
Imports ADODB
Imports ELMEVEX.WovenServ
Imports System.Xml
Imports Microsoft.VisualBasic.Compatibility

Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR2B
    Inherits System.Windows.Forms.Form

#Region "Interface (Properties & Methods)"

#End Region


    Private Sub ExportCDNUR()
        ' Declared outside the Try so the detail loop can add to it and the closing summary cell
        ' can read it. It stays 0 when there is no second table or it has no rows.
        Dim TotalValue As Double = 0
        Try
            Dim Strcond = ""

            Dim xd As New XmlDocument()
            Dim objservice As New ELMEVEX.WovenServ.WovenService
            Dim param(0) As ELMEVEX.WovenServ.SqlParameter
            Dim ds As New DataSet
            Dim objParam As New ELMEVEX.WovenServ.SqlParameter
            Dim xmltext As String
            ' A Tag of 0 or one that Val reads as 0 adds no company clause, so notes of every
            ' company in the date range are returned.
            If Val(TextBoxCompany.Tag) <> 0 Then
                Strcond = Strcond & " and  CN.Company_Id=" & TextBoxCompany.Tag.ToString
            End If
            ' Both dates are compared as text against SQL Server's style 112 (yyyymmdd), so the
            ' comparison is only correct when DtToYMD yields the same eight-digit form, as in
            ' 20240101. The range is inclusive at both ends.
            Strcond = Strcond & " and  convert(varchar(10),CN.Return_date,112) between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"

            ' The whole condition string, starting with " and ", travels in this single parameter,
            ' so the procedure must append it to its own WHERE clause.
            objParam.ParameterName = "@Strcond"
            objParam.DbType = ELMEVEX.WovenServ.DbType.String
            objParam.Value = Strcond
            param(0) = objParam
            ' The service's result is taken as XML text and rebuilt into a DataSet on the next
            ' line, rather than being used directly.
            xmltext = objservice.FillDatasetFromProcedure("ExportToCDNUR", param).OuterXml

            ds = GetDataSet(xmltext, "")
            ' With no tables, the same layout is drawn with zero summary figures and the method
            ' returns early. On this path the "Total Taxable Value" caption and figure in column 9
            ' are not written, because they are only set after the detail loop.
            If ds.Tables.Count = 0 Then
                ' A blanket width of 28 for A:J is set first, and the per-column widths below then
                ' override it column by column.
                ws.Columns("A:J").ColumnWidth = 28
                With ws
                    ' UsedRange covers only cells already in use at this point, so cells first
                    ' written later in this method do not get this font or white fill.
                    .UsedRange.Font.Name = "Times New Roman"
                    .UsedRange.Interior.Color = System.Drawing.ColorTranslator.ToWin32(Drawing.Color.White)
                End With


                With ws.Columns(1)
                    .ColumnWidth = 25
                End With
                With ws.Columns(2)
                    .ColumnWidth = 28
                End With
                With ws.Columns(3)
                    .ColumnWidth = 18
                End With
                With ws.Columns(4)
                    .ColumnWidth = 15
                End With
                With ws.Columns(5)
                    .ColumnWidth = 28
                End With
                With ws.Columns(6)
                    .ColumnWidth = 25
                End With
                With ws.Columns(7)
                    .ColumnWidth = 28
                End With
                With ws.Columns(8)
                    .ColumnWidth = 15
                End With
                With ws.Columns(9)
                    .ColumnWidth = 28
                End With
                With ws.Columns(10)
                    .ColumnWidth = 18
                End With


                ws.Cells(1, 1) = "Summary For CDNUR(9B)"
                ws.Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ws.Range("A1:A1").Font.Bold = True
                ws.Range("A1:A1").Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.SteelBlue)
                ws.Range("A1:A1").Font.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
                'FONT SIZE
                ws.Range("A2:J2").Font.Size = 10
                ws.Range("A2:J2").Font.Bold = True
                ws.Range("A2:J2").Font.Name = "Times New Roman"
                ws.Range("A2:J2").Font.Bold = True
                ws.Range("A2:J2").Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.SteelBlue)
                ws.Range("A2:J2").Font.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
                ws.Range("A3:J3").Font.Size = 11
                ws.Range("A3:J3").Font.Bold = False
                ws.Range("A3:J3").Font.Name = "Times New Roman"

                'HEADER SECTION FONT SIZE
                ws.Range("A4:J4").Font.Size = 10
                ws.Range("A4:J4").Font.Bold = True
                ws.Range("A4:J4").Font.Name = "Times New Roman"
                ws.Range("A4:J4").Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.LightSalmon)
                ws.Range("A4:J4").Font.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)


                ws.Cells(2, 2) = "No. of Notes/Vouchers"
                ws.Cells(2, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ' With no table returned, the summary figures are zero.
                ws.Cells(3, 2).Value = 0
                ws.Cells(3, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                ws.Cells(2, 6) = "Total Note Value"
                ws.Cells(2, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ws.Cells(3, 6).Value = Format(0, "#0.00")
                ws.Cells(3, 6).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                ws.Cells(2, 10) = "Total Cess"
                ws.Cells(2, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ws.Cells(3, 10).Value = Format(0, "#0.00")
                ws.Cells(3, 10).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                ws.Cells(4, 1) = "UR Type"
                ws.Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(4, 2) = "Note Number"
                ws.Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(4, 3) = "Note Date"
                ws.Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(4, 4) = "Note Type"
                ws.Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(4, 5) = "Place Of Supply"
                ws.Cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(4, 6) = "Note Value"
                ws.Cells(4, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(4, 7) = "Applicable % of Tax Rate"
                ws.Cells(4, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(4, 8) = "Rate"
                ws.Cells(4, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(4, 9) = "Taxable Value"
                ws.Cells(4, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws.Cells(4, 10) = "Cess Amount"
                ws.Cells(4, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                Exit Sub
            End If

            ' The layout from here to the header row repeats the empty-result branch, so any
            ' change to captions, widths or colours has to be made in both places to keep the two
            ' outputs alike.
            ws.Columns("A:J").ColumnWidth = 28
            With ws
                .UsedRange.Font.Name = "Times New Roman"
                .UsedRange.Interior.Color = System.Drawing.ColorTranslator.ToWin32(Drawing.Color.White)
            End With


            With ws.Columns(1)
                .ColumnWidth = 25
            End With
            With ws.Columns(2)
                .ColumnWidth = 28
            End With
            With ws.Columns(3)
                .ColumnWidth = 18
            End With
            With ws.Columns(4)
                .ColumnWidth = 15
            End With
            With ws.Columns(5)
                .ColumnWidth = 28
            End With
            With ws.Columns(6)
                .ColumnWidth = 25
            End With
            With ws.Columns(7)
                .ColumnWidth = 28
            End With
            With ws.Columns(8)
                .ColumnWidth = 15
            End With
            With ws.Columns(9)
                .ColumnWidth = 28
            End With
            With ws.Columns(10)
                .ColumnWidth = 18
            End With


            ws.Cells(1, 1) = "Summary For CDNUR(9B)"
            ws.Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
            ws.Range("A1:A1").Font.Bold = True
            ws.Range("A1:A1").Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.SteelBlue)
            ws.Range("A1:A1").Font.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
            'FONT SIZE
            ws.Range("A2:J2").Font.Size = 10
            ws.Range("A2:J2").Font.Bold = True
            ws.Range("A2:J2").Font.Name = "Times New Roman"
            ws.Range("A2:J2").Font.Bold = True
            ws.Range("A2:J2").Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.SteelBlue)
            ws.Range("A2:J2").Font.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
            ws.Range("A3:J3").Font.Size = 11
            ws.Range("A3:J3").Font.Bold = False
            ws.Range("A3:J3").Font.Name = "Times New Roman"

            'HEADER SECTION FONT SIZE
            ws.Range("A4:J4").Font.Size = 10
            ws.Range("A4:J4").Font.Bold = True
            ws.Range("A4:J4").Font.Name = "Times New Roman"
            ws.Range("A4:J4").Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.LightSalmon)
            ws.Range("A4:J4").Font.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)


            ws.Cells(2, 2) = "No. of Notes/Vouchers"
            ws.Cells(2, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
            ' Row 0 of the first table must exist. If that table has no rows, this line throws and
            ' the Catch shows the message, leaving the sheet with only the formatting applied so
            ' far.
            ws.Cells(3, 2).Value = Trim(ds.Tables(0).Rows(0)("TotalCdrinvoice"))
            ws.Cells(3, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

            ws.Cells(2, 6) = "Total Note Value"
            ws.Cells(2, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
            ' Val turns the field into a number and Format fixes two decimals, so 1234.5 is shown
            ' as "1234.50".
            ws.Cells(3, 6).Value = Format(Val(ds.Tables(0).Rows(0)("TotalValue")), "#0.00")
            ws.Cells(3, 6).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

            ws.Cells(2, 10) = "Total Cess"
            ws.Cells(2, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
            ws.Cells(3, 10).Value = Format(Val(ds.Tables(0).Rows(0)("CessAmount")), "#0.00")
            ws.Cells(3, 10).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

            ws.Cells(4, 1) = "UR Type"
            ws.Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

            ws.Cells(4, 2) = "Note Number"
            ws.Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

            ws.Cells(4, 3) = "Note Date"
            ws.Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

            ws.Cells(4, 4) = "Note Type"
            ws.Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

            ws.Cells(4, 5) = "Place Of Supply"
            ws.Cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

            ws.Cells(4, 6) = "Note Value"
            ws.Cells(4, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

            ws.Cells(4, 7) = "Applicable % of Tax Rate"
            ws.Cells(4, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

            ws.Cells(4, 8) = "Rate"
            ws.Cells(4, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

            ws.Cells(4, 9) = "Taxable Value"
            ws.Cells(4, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

            ws.Cells(4, 10) = "Cess Amount"
            ws.Cells(4, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
            ' Row 4 holds the column headers, and x is increased before each write, so the first
            ' note lands on row 5, the second on row 6, and so on.
            Dim x As Integer = 4
            ' Detail rows are written only when exactly two tables come back. With one table, or
            ' three or more, the loop is skipped and the taxable total stays 0.
            If ds.Tables.Count = 2 Then
                For Each row As DataRow In ds.Tables(1).Rows
                    x += 1
                    ' Pending window messages are processed once per note, so the form keeps
                    ' repainting during a long export.
                    Application.DoEvents()

                    ' Every detail cell gets its own thin border in the same grey, so each note
                    ' row appears as a grid matching the header row.
                    ws.Cells(x, 1).Value = row("UrType")
                    ws.Cells(x, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(x, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                    'Exel wrapper
                    ws.Cells(x, 2).NumberFormat = "@"
                    ws.Cells(x, 2).Value = row("Invoice_No").ToString
                    ' The text format above keeps a numeric-looking note number as text, so it
                    ' is not stored as a number.
                    ws.Cells(x, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(x, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                    ' The date value is written as returned, and the dd-MMM-yy format below
                    ' controls how it is shown.
                    ws.Cells(x, 3).Value = row(("Return_date"))
                    ws.Cells(x, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(x, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                    ws.Cells(x, 3).NumberFormat = "dd-MMM-yy"

                    ws.Cells(x, 4).Value = row("Dtype")
                    ws.Cells(x, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(x, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                    ws.Cells(x, 5).Value = row("PlaceofSupply")
                    ws.Cells(x, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    ' Each amount is written as a two-decimal string and then given the "0.00"
                    ' number format, which applies when Excel stores the entry as a number.
                    ws.Cells(x, 6).Value = Format(Val(row("Net_Amount")), "#0.00")
                    ws.Cells(x, 6).NumberFormat = "0.00"
                    ws.Cells(x, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(x, 6).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    ' The rate comes from the "GSTPer" field and goes in column 8, under the
                    ' "Rate" header.
                    ws.Cells(x, 8).Value = Format(Val(row("GSTPer")), "#0.00")
                    ws.Cells(x, 8).NumberFormat = "0.00"
                    ws.Cells(x, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(x, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    ws.Cells(x, 9).Value = Format(Val(row("TaxableValue")), "#0.00")
                    ws.Cells(x, 9).NumberFormat = "0.00"
                    ws.Cells(x, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(x, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    ' The total adds the rounded value rather than the raw one. For example,
                    ' 100.456 becomes "100.46" and 50.004 becomes "50.00", so the sum is 150.46.
                    ' This keeps the total equal to the sum of the figures shown in column 9.
                    TotalValue += CDbl(Format(Val(row("TaxableValue")), "#0.00"))


                    ' The "ExciseAmt" field fills the "Cess Amount" column, while the summary cess
                    ' figure in row 3 comes from the first table's "CessAmount" rather than from
                    ' these rows.
                    ws.Cells(x, 10).Value = Format(Val(row("ExciseAmt")), "#0.00")
                    ws.Cells(x, 10).NumberFormat = "0.00"
                    ws.Cells(x, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(x, 10).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight


                Next
            End If
            ' This is written only after the loop, because its figure is the sum collected row by
            ' row. Unlike the other summary cells, the value is stored as a Double under a "0.00"
            ' format.
            ws.Cells(2, 9) = "Total Taxable Value"
            ws.Cells(2, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
            ws.Cells(3, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
            ws.Cells(3, 9).NumberFormat = "0.00"
            ws.Cells(3, 9).Value = TotalValue
        Catch ex As Exception
            ' Any failure, including a missing field name or a service error, ends the export at
            ' that point with a message box. Whatever was already written to ws stays in place.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

End Class
End Namespace
