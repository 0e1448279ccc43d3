' Fills an Excel worksheet with the advance-adjusted summary by asking the web service's
' ExportToB2B procedure for the current company's rows and turning the returned XML into a
' DataSet. The first row of table 0 supplies the cess figure in D3, and each row of table 1
' becomes one detail row from row 5 down. The taxable values summed during that loop go to C3 only
' after the loop ends, and any exception is shown in a message box rather than passed to the
' caller.
Imports excel = Microsoft.Office.Interop.Excel
Imports System.Drawing.Color

Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR2A
    Inherits System.Windows.Forms.Form

    Private Sub ExportToAtAdj()
        Try
            Dim Strcond As String = ""
            Dim totValue As Double = 0
            Dim ds As New DataSet
            Dim dtrow As DataRow
            Dim xmlstring As String
            Dim dom As New System.Xml.XmlDocument
            Dim objWS As New WovenServ.WovenService
            Dim pParam(0) As WovenServ.SqlParameter
            Dim pParam1 As New WovenServ.SqlParameter

            ' The condition starts with "and" and is passed whole as @Strcond; Val turns gblCompId
            ' into a number, so "12" yields "and SBH.COMPANY_ID = 12" and a non-numeric value
            ' yields 0.
            Strcond = Strcond & "and SBH.COMPANY_ID = " & Val(gblCompId)
            pParam(0) = pParam1
            pParam1.ParameterName = "@Strcond"
            pParam1.DbType = WovenServ.DbType.String
            pParam1.Value = Strcond
            ' Only the OuterXml text of the returned document is kept, and GetDataSet turns that
            ' text into a DataSet.
            xmlstring = objWS.FillDatasetFromProcedure("ExportToB2B", pParam).OuterXml
            ds = GetDataSet(xmlstring, "")

            ' Only an empty table set is handled here; fewer than two tables, or no row in table
            ' 0, raise an exception further down that ends in the Catch message.
            If ds.Tables.Count = 0 Then
                MsgBox("Record Not Found", vbOKOnly + vbCritical, Me.Text)
                Exit Sub
            End If


            ' Columns A:K all get width 28 first, then columns 1 to 8 are set one by one, so only
            ' I:K keep 28.
            ws.Columns("A:K").ColumnWidth = 28
            With ws

                .Columns(1).ColumnWidth = 15
                .Columns(2).ColumnWidth = 20
                .Columns(3).ColumnWidth = 20
                .Columns(4).ColumnWidth = 24
                .Columns(5).ColumnWidth = 24
                .Columns(6).ColumnWidth = 20
                .Columns(7).ColumnWidth = 24
                .Columns(8).ColumnWidth = 24

                ' UsedRange is taken at this moment, so the font and white fill reach only cells
                ' already in use, not the cells written below.
                .UsedRange.Font.Name = "Times New Roman"
                .UsedRange.Interior.Color = ColorTranslator.ToWin32(White)

                .Cells(1, 1) = "Summary For Advance Adjusted (11B) "
                .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Range("A2:D2").Font.Size = 10
                .Range("A2:D2").Font.Bold = True
                .Range("A2:D2").Font.Name = "Times New Roman"
                .Range("A3:D3").Font.Size = 11
                .Range("A3:D3").Font.Bold = False
                .Range("A3:D3").Font.Name = "Times New Roman"
                .Range("A4:D4").Font.Size = 10
                .Range("A4:D4").Font.Bold = True
                .Range("A4:D4").Font.Name = "Times New Roman"

                .Cells(2, 3) = "Total Advance Adjusted"
                .Cells(2, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(2, 4) = "TOTAL CESS"
                .Cells(2, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ' Val and then Format give a two-decimal string, so 3.5 becomes "3.50"; the 0.00
                ' number format keeps that display once Excel reads the cell.
                .Cells(3, 4).Value = Format(Val(ds.Tables(0).Rows(0).Item("CessAmount")), "#0.00")
                .Cells(3, 4).NumberFormat = "0.00"
                .Cells(3, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                .Cells(4, 1) = "Place of Supply"
                .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 2) = "Rate"
                .Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 3) = "Gross Advance Adjusted"
                .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 4) = "CESS AMOUNT"
                .Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ' xlRow starts at header row 4 and is increased before each write, so the first
                ' detail row lands on row 5.
                Dim xlRow As Integer = 4
                For Each dtrow In ds.Tables(1).Rows
                    xlRow += 1
                    ' DoEvents lets the form handle pending messages while rows are written.
                    System.Windows.Forms.Application.DoEvents()

                    '' Place Of Supply ''
                    .Cells(xlRow, 1).Value = dtrow("PlaceofSupply")
                    .Cells(xlRow, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    '' GSTPer ''
                    .Cells(xlRow, 2).Value = Format(Val(dtrow("GSTPer")), "#0.00")
                    .Cells(xlRow, 2).NumberFormat = "0.00"
                    .Cells(xlRow, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(xlRow, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    '' Qty ''
                    .Cells(xlRow, 3).Value = Format(Val(dtrow("TaxableValue")), "#0.00")
                    .Cells(xlRow, 3).NumberFormat = "0.00"
                    .Cells(xlRow, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(xlRow, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    ' totValue is a Double, so each addition keeps the fractional part:
                    ' 0 + 10.40 gives 10.40, then 10.40 + 10.40 gives 20.80.
                    totValue = totValue + Format(Val(dtrow("TaxableValue")), "#0.00")

                    '' TaxAmt ''
                    .Cells(xlRow, 4).Value = Format(Val(dtrow("ExciseAmt")), "#0.00")
                    .Cells(xlRow, 4).NumberFormat = "0.00"
                    .Cells(xlRow, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(xlRow, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                Next
                .Cells(2, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(3, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                .Cells(3, 3).NumberFormat = "0.00"
                ' The total is written after the loop, so C3 holds the sum over every detail row;
                ' with no rows it stays 0.
                .Cells(3, 3).Value = totValue
            End With
        Catch ex As Exception
            ' Only the message is shown, and the sheet keeps whatever was written before the
            ' failure.
            MsgBox(ex.Message)
        End Try

    End Sub

End Class
End Namespace
