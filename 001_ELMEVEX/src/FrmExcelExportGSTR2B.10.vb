' Fills an Excel worksheet with a summary of advances adjusted, using data from a stored procedure
' called through the web service. The single method builds a company filter, calls the procedure,
' and turns the returned XML into a DataSet. It then writes a header block, one detail row per
' record and a taxable total into the form-level worksheet ws, which must already refer to a
' worksheet before the call. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text

Imports Microsoft.VisualBasic.ControlChars
Imports Microsoft.Office.Interop
Imports System.Xml
Imports ELMEVEX.ClsXmlDocument
Imports System.Linq
Imports System.Windows.Forms.DataVisualization.Charting

Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR2B
    Inherits System.Windows.Forms.Form

    Private Sub ExportToAtAdj()
        Try
            Dim dblTaxableValue As Double = 0
            Dim strCond As String
            strCond = ""
            Dim strReturn As String
            Dim xmlDoc As New XmlDocument
            Dim oservice As New WovenServ.WovenService
            Dim ds As New DataSet
            Dim oParam As New WovenServ.SqlParameter

            ' The filter is passed as SQL text, not as a typed value. Val turns gblCompId into a
            ' number, so "12" gives "and SBH.COMPANY_ID = 12" and a non-numeric id gives 0.
            strCond = strCond & "and SBH.COMPANY_ID = " & Val(gblCompId)
            oParam.ParameterName = "@Strcond"
            oParam.DbType = WovenServ.DbType.String
            oParam.Value = strCond
            Dim sparam() As WovenServ.SqlParameter = {oParam}
            ' The reply is serialized to XML and parsed by GetDataSet. Table 0 supplies the
            ' summary cess and table 1 the detail rows.
            strReturn = oservice.FillDatasetFromProcedure("ExportToB2B", sparam).OuterXml
            ds = GetDataSet(strReturn, "")
            ' An empty result or a first table without rows stops here. A result without a second
            ' table throws, and the catch below shows the message.
            If ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Record Not Found", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If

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
                .UsedRange.Font.Name = "Times New Roman"
                .UsedRange.Interior.Color = ColorTranslator.ToWin32(Color.White)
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

                ' The cess total is read only from the first row of table 0. Format produces text,
                ' and the cell's "0.00" number format controls how it is displayed.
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

                ' Detail rows start at row 5, under the header in row 4, because Row is
                ' incremented before each write.
                Dim Row As Integer = 4
                For Each dr As DataRow In ds.Tables(1).Rows
                    Row += 1
                    ' Each iteration makes several COM calls, so DoEvents keeps the form
                    ' responsive while the loop runs.
                    Application.DoEvents()
                    .Cells(Row, 1).Value = dr("PlaceofSupply")
                    .Cells(Row, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(Row, 2).Value = Format(Val(dr("GSTPer")), "#0.00")
                    .Cells(Row, 2).NumberFormat = "0.00"
                    .Cells(Row, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(Row, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    .Cells(Row, 3).Value = Format(Val(dr("TaxableValue")), "#0.00")
                    .Cells(Row, 3).NumberFormat = "0.00"
                    .Cells(Row, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(Row, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    ' The running total adds the formatted string, which is converted back to
                    ' Double. Each value is therefore rounded to two decimals before it is summed:
                    ' 100.456 and 50.444 add up as 100.46 + 50.44 = 150.90.
                    dblTaxableValue = dblTaxableValue + Format(Val(dr("TaxableValue")), "#0.00")

                    ' The per-row cess column is filled from the ExciseAmt field.
                    .Cells(Row, 4).Value = Format(Val(dr("ExciseAmt")), "#0.00")
                    .Cells(Row, 4).NumberFormat = "0.00"
                    .Cells(Row, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(Row, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                Next
                .Cells(2, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(3, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                .Cells(3, 3).NumberFormat = "0.00"
                ' The taxable total goes into C3 only after the loop, because it needs every
                ' detail row. If table 1 is empty, the total is 0.
                .Cells(3, 3).Value = dblTaxableValue
            End With
        Catch ex As Exception
            ' Any failure ends here, including a missing second table or an Excel COM error. The
            ' worksheet may be left partly filled.
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
End Namespace
