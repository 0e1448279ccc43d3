' Builds an advance-received summary sheet in an Excel worksheet from data that a web service
' returns. A company filter is sent as one text parameter to a stored procedure through the
' service, and the XML reply is turned into a DataSet. The first table of that DataSet supplies
' the cess total, and the second table supplies one sheet row per record. The running total of
' gross advance values is kept in a local variable and is written to the totals row only after all
' data rows are written.
Imports System.Data.SqlClient
Imports System.Xml

Namespace ELMEVEX
Partial Public Class FrmExcelExport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the advance-received summary into ws. Rows 1–4 hold headings, row 3 holds the totals,
    ''' and data starts at row 5. ws must be set before this runs.
    ''' </summary>
    Private Sub ExportToAt()
        Try
            Dim Strcond As String = ""
            Dim oXmlDoc As New XmlDocument
            Dim oWS1 As New WovenServ.WovenService
            Dim param() As WovenServ.SqlParameter
            Dim XmlString As String
            Dim DtsetAT As New DataSet
            Dim Param1 As New WovenServ.SqlParameter
            ' The condition starts with "and" so that it can be appended to a where clause. Val
            ' turns a non-numeric company id into 0.
            Strcond += "and SBH.COMPANY_ID = " & Val(gblCompId)
            Param1.ParameterName = "@Strcond"
            Param1.DbType = WovenServ.DbType.String
            Param1.Value = Strcond
            param = New WovenServ.SqlParameter() {Param1}
            ' The procedure name and the single @Strcond parameter go through the web service, and
            ' GetDataSet rebuilds the XML result into a DataSet, with an empty second argument.
            XmlString = oWS1.FillDatasetFromProcedure("ExportToB2B", param).OuterXml
            DtsetAT = GetDataSet(XmlString, "")
            ' Only a reply with no tables at all stops here. An empty first table or a missing
            ' second table raises an exception at the reads below, and the Catch shows it as a
            ' message.
            If DtsetAT.Tables.Count = 0 Then
                MsgBox("Record Not Found", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
            Dim LineTotalAT As Double = 0
            ' Columns A to K all get width 28 first, then A to H are reset one by one, so only I,
            ' J and K keep width 28.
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
                ' UsedRange covers only the cells in use at this moment, so text written later
                ' does not pick up this font or fill.
                .UsedRange.Font.Name = "Times New Roman"
                .UsedRange.Interior.Color = ColorTranslator.ToWin32(Color.White)
                .Cells(1, 1) = "Summary For Advance Received (11B) "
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
                .Range("A4:D4").Font.Color = ColorTranslator.ToOle(Color.Blue)
                .Cells(2, 3) = "TOTAL ADVANCED RECEIVED"
                .Cells(2, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(2, 4) = "TOTAL CESS"
                .Cells(2, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ' The cess total comes from the first row of the first table and is not a sum of
                ' the data rows. Format and NumberFormat keep it to two decimals.
                .Cells(3, 4).Value = Format(Val(DtsetAT.Tables(0).Rows(0)("CessAmount")), "#0.00")
                .Cells(3, 4).NumberFormat = "0.00"
                .Cells(3, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                .Cells(4, 1) = "Place of Supply"
                .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 2) = "Rate"
                .Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 3) = "Gross Advance Received"
                .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 4) = "CESS AMOUNT"
                .Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ' The counter starts at 4 and is incremented before each write, so the first
                ' record lands on row 5.
                Dim rowIndex As Integer = 4
                For Each dr As DataRow In DtsetAT.Tables(1).Rows
                    rowIndex = rowIndex + 1
                    ' DoEvents lets the form process its messages between rows, so it stays
                    ' responsive during a long export.
                    Application.DoEvents()
                    .Cells(rowIndex, 1).Value = dr("PlaceofSupply")
                    .Cells(rowIndex, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(rowIndex, 2).Value = Format(Val(dr("GSTPer")), "#0.00")
                    .Cells(rowIndex, 2).NumberFormat = "0.00"
                    .Cells(rowIndex, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(rowIndex, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    .Cells(rowIndex, 3).Value = Format(Val(dr("TaxableValue")), "#0.00")
                    .Cells(rowIndex, 3).NumberFormat = "0.00"
                    .Cells(rowIndex, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(rowIndex, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    ' The total adds the two-decimal text converted back to Double, so each value
                    ' is rounded before it is summed: 12.3456 adds 12.35.
                    LineTotalAT = LineTotalAT + Format(Val(dr("TaxableValue")), "#0.00")
                    .Cells(rowIndex, 4).Value = Format(Val(dr("ExciseAmt")), "#0.00")
                    .Cells(rowIndex, 4).NumberFormat = "0.00"
                    .Cells(rowIndex, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(rowIndex, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                Next
                .Cells(2, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(3, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                .Cells(3, 3).NumberFormat = "0.00"
                ' This is written after the loop, so it holds the sum of all the rows. With no
                ' rows in the second table it is 0.
                .Cells(3, 3).Value = LineTotalAT
            End With
        Catch ex As Exception
            ' Any failure, including an Excel or service error, ends the export with only the
            ' exception message shown.
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
End Namespace
