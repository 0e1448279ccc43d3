' Builds an Excel summary of advances received from a stored procedure's result, which a web
' service returns as XML and GetDataSet turns into a DataSet. The worksheet held in ws gets a
' title in row 1, headers in rows 2 and 4, totals in row 3 and one row per record from row 5 down.
' The cess total comes from the first table, while the row details and the taxable total come from
' the second.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Xml
Imports ELMEVEX.WovenServ

Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR2A
    Inherits System.Windows.Forms.Form

    Private Sub ExportToAt()
        Try
            Dim LastRow As Integer
            Dim StrCond As String = ""
            Dim xmlDoc As New XmlDocument
            Dim rsData As String
            Dim oWeb As New WovenService
            Dim parms(0) As ELMEVEX.WovenServ.SqlParameter
            Dim Ds As New DataSet
            Dim Param As New ELMEVEX.WovenServ.SqlParameter

            ' Val turns gblCompId into a number, so a non-numeric id is sent as 0. The condition
            ' goes to the procedure as one string parameter.
            StrCond = StrCond & "and SBH.COMPANY_ID = " & Val(gblCompId)

            Param.ParameterName = "@Strcond"
            Param.DbType = ELMEVEX.WovenServ.DbType.String
            Param.Value = StrCond

            parms(0) = Param

            rsData = oWeb.FillDatasetFromProcedure("ExportToB2B", parms).OuterXml

            Ds = GetDataSet(rsData, "")

            ' Only an empty DataSet stops here. If the first table has no rows, or there is no
            ' second table, the lookups below throw and the Catch shows the error.
            If Ds.Tables.Count = 0 Then
                MsgBox("Record Not Found", vbCritical, Me.Text)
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


                ' UsedRange is read before any value is written here, so this font and white fill
                ' reach only cells that were already in use.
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

                ' Format gives text such as "12.50" for 12.5, and the "0.00" number format keeps
                ' two decimals on screen.
                .Cells(3, 4).Value = Format(Val(Ds.Tables(0).Rows(0).Item("CessAmount")), "#0.00")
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


                Dim drRow As DataRow
                ' SumQty is a Double, so every addition keeps its fractional part when it is
                ' stored. For example, 100.40 then 200.40 gives 100.40, then 300.80.
                Dim SumQty As Double
                SumQty = 0
                ' Starting at 4 with the increment at the top of the loop puts the first record in
                ' row 5, under the headers.
                LastRow = 4
                For Each drRow In Ds.Tables(1).Rows
                    LastRow = LastRow + 1
                    ' Lets the form handle its messages while rows are written one cell at a time.
                    Application.DoEvents()

                    .Cells(LastRow, 1).Value = drRow.Item("PlaceofSupply")
                    .Cells(LastRow, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(LastRow, 2).Value = Format(Val(drRow.Item("GSTPer")), "#0.00")
                    .Cells(LastRow, 2).NumberFormat = "0.00"
                    .Cells(LastRow, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(LastRow, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    .Cells(LastRow, 3).Value = Format(Val(drRow.Item("TaxableValue")), "#0.00")
                    .Cells(LastRow, 3).NumberFormat = "0.00"
                    .Cells(LastRow, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(LastRow, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    ' Each value is rounded to two decimals before it is added, so 10.456 adds
                    ' 10.46 and the total matches the shown cells.
                    SumQty = SumQty + CDbl(Format(Val(drRow.Item("TaxableValue")), "#0.00"))

                    .Cells(LastRow, 4).Value = Format(Val(drRow.Item("ExciseAmt")), "#0.00")
                    .Cells(LastRow, 4).NumberFormat = "0.00"
                    .Cells(LastRow, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(LastRow, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                Next


                .Cells(2, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(3, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                .Cells(3, 3).NumberFormat = "0.00"
                ' The total is written as a Double, unlike the formatted text in the rows, and
                ' sits under the "TOTAL ADVANCED RECEIVED" header in C2.
                .Cells(3, 3).Value = SumQty

            End With
        Catch ex As Exception
            ' Any failure, from the web call to Excel, only shows its message. Rows already
            ' written stay on the sheet.
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
End Namespace
