' Fills the worksheet held in ws with a summary of advances adjusted, using data from the
' WovenService stored procedure "ExportToB2B" filtered to the current company. The service returns
' XML, which GetDataSet turns into a DataSet. Table 0 supplies the cess total and table 1 supplies
' one row per place of supply and rate. The grand total is summed while rows are written and is
' placed in the header area only after the loop, so ws must already refer to an open worksheet
' when this runs.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.Math
Imports System.Xml.XPath
Imports System.Xml

Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Any exception, including a failed service call or an empty table 0, is caught and shown to
    ''' the user as a message, so nothing is re-thrown to the caller.
    ''' </summary>
    Private Sub ExportToAtAdj()
        Try
            Dim strCond As String = ""
            Dim AtAdj As Double = 0
            Dim vStrJsonComp As String
            Dim xmlComp As New XmlDocument
            Dim service As New WovenServ.WovenService
            Dim Params(0) As WovenServ.SqlParameter
            Dim dtComplistJson As New DataSet
            Dim Param As New WovenServ.SqlParameter

            ' The condition text is passed to the procedure as @Strcond. Val turns the company id
            ' into a number, so a non-numeric id becomes 0 rather than failing.
            strCond &= "and SBH.COMPANY_ID = " & Val(gblCompId)

            Param.ParameterName = "@Strcond"
            Param.DbType = WovenServ.DbType.String
            Param.Value = strCond
            Params(0) = Param

            vStrJsonComp = service.FillDatasetFromProcedure("ExportToB2B", Params).OuterXml
            dtComplistJson = GetDataSet(vStrJsonComp, "")
            ' If the XML yields no tables, the user is told and nothing is written to the sheet.
            If dtComplistJson.Tables.Count = 0 Then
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
                .UsedRange.Interior.Color = System.Drawing.ColorTranslator.ToWin32(Color.White)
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
                ' The cess total comes from the first row of table 0. If that table has no rows,
                ' the catch block reports the error.
                .Cells(3, 4).Value = Format(Val(dtComplistJson.Tables(0).Rows(0)("CessAmount")), "#0.00")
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

                ' Row 4 holds the column headers, so incrementing before each write puts the first
                ' data row on row 5.
                Dim i As Integer = 4

                For Each dr As DataRow In dtComplistJson.Tables(1).Rows
                    i += 1
                    ' Yields to the message loop between rows so the form keeps repainting during
                    ' a long export.
                    Application.DoEvents()

                    .Cells(i, 1).Value = dr("PlaceofSupply")
                    .Cells(i, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(i, 2).Value = Format(Val(dr("GSTPer")), "#0.00")
                    .Cells(i, 2).NumberFormat = "0.00"
                    .Cells(i, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(i, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    .Cells(i, 3).Value = Format(Val(dr("TaxableValue")), "#0.00")
                    .Cells(i, 3).NumberFormat = "0.00"
                    .Cells(i, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(i, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    ' Each value is rounded to two places before it is added, so the total matches
                    ' the displayed cells. For example, 100.456 becomes "100.46" and adds 100.46.
                    AtAdj += Format(Val(dr("TaxableValue")), "#0.00")

                    .Cells(i, 4).Value = Format(Val(dr("ExciseAmt")), "#0.00")
                    .Cells(i, 4).NumberFormat = "0.00"
                    .Cells(i, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(i, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                Next

                .Cells(2, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(3, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                .Cells(3, 3).NumberFormat = "0.00"
                ' Written after the loop because the total is only complete once every row of
                ' table 1 has been read. It stays 0 when that table is empty.
                .Cells(3, 3).Value = AtAdj

            End With

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
End Namespace
