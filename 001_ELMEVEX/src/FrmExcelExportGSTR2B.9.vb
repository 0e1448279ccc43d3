' Fills the advance received (11B) summary sheet of a GSTR-2B Excel export. ExportToAt sends a
' company filter to the "ExportToB2B" stored procedure through the WovenService web service, turns
' the returned XML into a DataSet with GetDataSet, and writes it into the shared worksheet ws. The
' first table supplies the cess total and the second supplies one row per place of supply. The
' advance total is summed while the rows are written and placed in row 3 only after the loop.
Imports System.Data.SqlClient
Imports System.Data
Imports Microsoft.VisualBasic.Compatibility
Imports Excel = Microsoft.Office.Interop.Excel
Imports CrystalDecisions.CrystalReports.Engine

Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR2B
    Inherits System.Windows.Forms.Form

#Region " B2B Advance Adjusted (11B) Excel Sheet "
    ''' <summary>
    ''' Writes the advance received summary into ws, which must already be set. Totals go in row 3,
    ''' headers in row 4, and one row per place of supply from row 5.
    ''' </summary>
    Private Sub ExportToAt()


        Try


            Dim Condition As String = ""
            Dim tempid As Double = 0

            Dim xDoc As New Xml.XmlDocument
            Dim moudleId As String
            Dim DataBaseService As New WovenServ.WovenService
            Dim p() As WovenServ.SqlParameter

            Dim ds As New DataSet
            Dim sqlPara As New WovenServ.SqlParameter


            ' Only the current company's rows are requested; Val turns the company id into a
            ' number, so a non-numeric id becomes 0.
            Condition = Condition & "and SBH.COMPANY_ID = " & Val(gblCompId)

            sqlPara.ParameterName = "@Strcond"
            sqlPara.DbType = WovenServ.DbType.String
            sqlPara.Value = Condition
            ReDim p(0)
            p(0) = sqlPara
            ' The service returns the DataSet as an XML node, and OuterXml hands its text to
            ' GetDataSet.
            moudleId = DataBaseService.FillDatasetFromProcedure("ExportToB2B", p).OuterXml

            ds = GetDataSet(moudleId, "")
            ' This only stops when no tables come back; if the first table has no rows, reading
            ' row 0 for the cess total throws, and the Catch reports that as a message box.
            If ds.Tables.Count = 0 Then MsgBox("Record Not Found", MsgBoxStyle.Critical, Me.Text) : Exit Sub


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
                ' UsedRange is taken before any cell is written, so the font and white fill reach
                ' only cells already in use on the sheet.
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
                ' The cess total comes from the first row of the first table, not from the per-row
                ' cess values written below.
                .Cells(3, 4).Value = Format(Val(ds.Tables(0).Rows(0)("CessAmount")), "#0.00")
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

                ' Starts at the header row, so the first place-of-supply row lands in row 5.
                Dim Rows As Integer = 4
                For Each dr As DataRow In ds.Tables(1).Rows
                    Rows = Rows + 1
                    ' Lets the form repaint and handle input while a long table is written.
                    System.Windows.Forms.Application.DoEvents()

                    .Cells(Rows, 1).Value = dr("PlaceofSupply")
                    .Cells(Rows, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(Rows, 2).Value = Format(Val(dr("GSTPer")), "#0.00")
                    .Cells(Rows, 2).NumberFormat = "0.00"
                    .Cells(Rows, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(Rows, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    .Cells(Rows, 3).Value = Format(Val(dr("TaxableValue")), "#0.00")
                    .Cells(Rows, 3).NumberFormat = "0.00"
                    .Cells(Rows, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(Rows, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    ' Format gives text rounded to two places, which converts back to Double when
                    ' added, so each row is rounded before summing; for example 100.456 and 50.004
                    ' add as 100.46 + 50.00 = 150.46.
                    tempid += Format(Val(dr("TaxableValue")), "#0.00")

                    .Cells(Rows, 4).Value = Format(Val(dr("ExciseAmt")), "#0.00")
                    .Cells(Rows, 4).NumberFormat = "0.00"
                    .Cells(Rows, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(Rows, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                Next


                .Cells(2, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(3, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                .Cells(3, 3).NumberFormat = "0.00"
                ' Written after the loop because the sum is only known then; an empty second table
                ' leaves the total at 0.
                .Cells(3, 3).Value = tempid

            End With
        Catch ex As Exception
            ' Any failure ends the export with just the error text, leaving whatever cells were
            ' already written on the sheet.
            MsgBox(ex.Message)
        End Try

    End Sub


#End Region

End Class

End Namespace
