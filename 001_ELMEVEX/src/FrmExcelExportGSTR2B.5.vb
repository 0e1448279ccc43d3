' Builds a B2CS summary sheet on the worksheet held in the form's `ws` field from a stored
' procedure's result. Company and date filters are assembled into one SQL condition string and
' passed as the single `@Strcond` parameter to `ExportToB2CS` through `WovenService`. The XML
' result is turned into a DataSet with at least two tables: table 0 supplies header totals and
' table 1 supplies one detail row per record. Row 2 holds the header captions, row 3 the totals,
' row 4 the column titles, and detail rows start at row 5. After the loop, the taxable-value total
' in row 3 is recomputed from the detail rows.
Imports System.Data.SqlClient
Imports System.Xml
Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR2B
    Inherits System.Windows.Forms.Form

    Private Sub Exportb2cs()


        ' Any exception is caught at the end and shown to the user, so cells written before the
        ' failure stay on the sheet.
        Try
            Dim strCond As String = ""
            Dim TotalInvoice As Double = 0
            Dim strXml As String
            Dim xmlDoc As New XmlDocument
            Dim servStock As New WovenServ.WovenService
            Dim spar(0) As WovenServ.SqlParameter
            Dim ds As New DataSet
            Dim spar1 As New WovenServ.SqlParameter

            ' A Tag value of 0 (or one that Val cannot read as a number) adds no company filter,
            ' so all companies are included.
            If Val(TextBoxCompany.Tag) <> 0 Then
                strCond = strCond + " and  Sbh.Company_Id=" + CLng(Val(TextBoxCompany.Tag)).ToString
            End If

            ' Bill dates are converted with SQL Server style 112, so the BETWEEN bounds must be in
            ' that same text form for the comparison to follow date order.
            strCond = strCond + " and  convert(varchar(10),sbh.Sales_Bill_Date,112) between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"

            ' The condition string reaches the procedure as a plain text parameter; each clause
            ' begins with " and ", so the procedure must append it after an existing condition.
            spar1.ParameterName = "@Strcond"
            spar1.DbType = WovenServ.DbType.String
            spar1.Value = strCond

            ' `spar(0)` declares a one-element array, so this is the only parameter sent.
            spar(0) = spar1
            strXml = servStock.FillDatasetFromProcedure("ExportToB2CS", spar).OuterXml
            ds = GetDataSet(strXml, "")

            ' The method writes nothing unless both tables exist and each holds at least one row.
            If ds.Tables.Count < 2 Then Exit Sub

            If ds.Tables(0).Rows.Count = 0 Then Exit Sub
            If ds.Tables(1).Rows.Count = 0 Then Exit Sub

            ws.Columns("A:G").ColumnWidth = 28
            With ws
                .Columns(1).ColumnWidth = 22
                .Columns(2).ColumnWidth = 20
                .Columns(3).ColumnWidth = 20
                .Columns(4).ColumnWidth = 24
                .Columns(5).ColumnWidth = 24
                .Columns(6).ColumnWidth = 20
                .Columns(7).ColumnWidth = 24
                .Columns(8).ColumnWidth = 24
                .Columns(9).ColumnWidth = 24
                .UsedRange.Font.Name = "Times New Roman"
                .UsedRange.Interior.Color = RGB(255, 255, 255)

                .Cells(1, 1) = "Summary For B2CS(7)"
                .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Range("A1:A1").Font.Bold = True
                .Range("A1:A1").Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.SteelBlue)
                .Range("A1:A1").Font.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
                .Range("A2:G2").Font.Size = 10
                .Range("A2:G2").Font.Bold = True
                .Range("A2:G2").Font.Name = "Times New Roman"
                .Range("A2:G2").Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.SteelBlue)
                .Range("A2:G2").Font.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
                .Range("A3:G3").Font.Size = 11
                .Range("A3:G3").Font.Bold = False
                .Range("A3:G3").Font.Name = "Times New Roman"
                .Range("A4:G4").Font.Size = 10
                .Range("A4:G4").Font.Bold = True
                .Range("A4:G4").Font.Name = "Times New Roman"
                .Range("A4:G4").Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.LightSalmon)
                .Range("A4:G4").Font.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)
                .Cells(2, 5) = "Total Taxable Value"
                .Cells(2, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ' This cell is overwritten after the detail loop by the sum of the rounded detail
                ' taxable values.
                .Cells(3, 5).Value = Trim(ds.Tables(0).Rows(0)("Totalinvoice"))
                .Cells(3, 6).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                .Cells(2, 6) = "Total Cess"
                .Cells(2, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ' Format rounds the cess to two decimals before it is stored, and NumberFormat
                ' keeps it shown as two decimals.
                .Cells(3, 6).Value = Format(Val(ds.Tables(0).Rows(0)("CessAmount")), "#0.00")
                .Cells(3, 6).NumberFormat = "0.00"
                .Cells(3, 6).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                .Cells(4, 1) = "Type"
                .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 2) = "Place Of Supply"
                .Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 3) = "Applicable % of Tax Rate"
                .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 4) = "Rate"
                .Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 5) = "Taxable Value"
                .Cells(3, 6).Value = Format(Val(ds.Tables(0).Rows(0)("CessAmount")), "#0.00")
                .Cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 6) = "Cess Amount"
                .Cells(4, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 7) = "E-Commerce GSTIN"
                .Cells(4, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
            End With


            ' The header rows end at 4, and i is incremented before each write, so the first
            ' detail row lands on row 5.
            Dim i As Integer = 4
            ' Detail rows are written only when there are exactly two tables; with three or more,
            ' the sheet keeps its headers and totals but gets no detail rows.
            If ds.Tables.Count = 2 Then

                For Each row As DataRow In ds.Tables(1).Rows

                    i = i + 1

                    ' DoEvents lets the form repaint and handle input between rows while the
                    ' export runs.
                    Application.DoEvents()
                    '********************* hard code "OE"
                    ws.Cells(i, 1).Value = "OE"
                    ws.Cells(i, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(i, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                    ws.Cells(i, 2).Value = row("PlaceofSupply")
                    ws.Cells(i, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    ' The applicable-percentage column is left blank for every row but still gets
                    ' the number format and border.
                    ws.Cells(i, 3).Value = ""
                    ws.Cells(i, 3).NumberFormat = "0.00"
                    ws.Cells(i, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(i, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                    ws.Cells(i, 4).Value = Format(Val(row("GSTPer")), "#0.00")
                    ws.Cells(i, 4).NumberFormat = "0.00"

                    ws.Cells(i, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(i, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    ws.Cells(i, 5).Value = Format(Val(row("TaxableValue")), "#0.00")
                    ws.Cells(i, 5).NumberFormat = "0.00"

                    ws.Cells(i, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(i, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    ' Each value is rounded to two decimals as text before it is added back to the
                    ' Double. For example, 100.456 becomes "100.46", so 100.46 is added. The total
                    ' therefore matches the sum of the values shown in column 5.
                    TotalInvoice = TotalInvoice + Format(Val(row("TaxableValue")), "#0.00")

                    ' No border is applied to column 7, and column 6 is not filled for detail
                    ' rows.
                    ws.Cells(i, 7).Value = row("E_Commerce_GSTIN")

                Next

            End If


            ' The total is written after the loop so that it reflects every detail row written
            ' above.
            ws.Cells(2, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
            ws.Cells(3, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
            ws.Cells(3, 5).NumberFormat = "0.00"
            ws.Cells(3, 5).Value = TotalInvoice

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
End Namespace
