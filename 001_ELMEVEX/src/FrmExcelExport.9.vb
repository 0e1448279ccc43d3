' Builds an "Advance Adjusted (11B)" summary sheet in the form's Excel worksheet `ws` from data
' returned by the `WovenService` web service. A company filter is sent to the `ExportToB2B`
' procedure, and the XML result is turned into a DataSet by `GetDataSet`. The first table supplies
' the cess total, and the second supplies one detail row per place of supply. Gross amounts are
' summed while the rows are written, and the total goes into the header block. Any exception stops
' the export and is shown in a message box.
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel


Namespace ELMEVEX
Partial Public Class FrmExcelExport
    Inherits System.Windows.Forms.Form

    Private Sub ExportToAtAdj()
        Try

            Dim StrSrchCriteria As String = ""
            Dim TotalGrossAmt As Double = 0
            Dim tarXmlStr As String
            Dim tarXmlDocument As New Xml.XmlDocument
            Dim objELMEVEXService As New WovenServ.WovenService
            Dim pobjSqlParameters As WovenServ.SqlParameter()
            Dim Peobjds As New DataSet
            Dim objSqlParam As New WovenServ.SqlParameter

            ' `Val` turns `gblCompId` into a number, so a company id of "12" gives the condition
            ' "and SBH.COMPANY_ID = 12". This single string is passed to the procedure as
            ' `@Strcond`.
            StrSrchCriteria = StrSrchCriteria & "and SBH.COMPANY_ID = " & Val(gblCompId)
            With objSqlParam
                .ParameterName = "@Strcond"
                .DbType = WovenServ.DbType.String
                .Value = StrSrchCriteria
            End With
            pobjSqlParameters = New WovenServ.SqlParameter() {objSqlParam}
            ' The service returns an XML node. Its `OuterXml` is parsed back into a DataSet, where
            ' table 0 is read for `CessAmount` and table 1 for the detail rows.
            tarXmlStr = objELMEVEXService.FillDatasetFromProcedure("ExportToB2B", pobjSqlParameters).OuterXml
            Peobjds = GetDataSet(tarXmlStr, "")

            ' Only a result with no tables is stopped here. If table 0 exists but has no rows,
            ' `Rows(0)` below throws, and the Catch reports it.
            If Peobjds.Tables.Count = 0 Then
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

                ' `UsedRange` covers only cells already in use at this point, so this font and
                ' white fill do not reach cells written later.
                .UsedRange.Font.Name = "Times New Roman"
                .UsedRange.Interior.Color = System.Drawing.ColorTranslator.ToWin32(System.Drawing.Color.White)

                .Cells(1, 1) = "Summary For Advance Adjusted (11B) "
                .Cells(1, 1).BorderAround( , Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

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
                .Cells(2, 3).BorderAround( , Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(2, 4) = "TOTAL CESS"
                .Cells(2, 4).BorderAround( , Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ' The cess total comes from the first row of table 0 and sits under the "TOTAL
                ' CESS" heading in D2.
                .Cells(3, 4).Value = Format(Val(Peobjds.Tables(0).Rows(0).Item("CessAmount")), "#0.00")
                .Cells(3, 4).NumberFormat = "0.00"
                .Cells(3, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                .Cells(4, 1) = "Place of Supply"
                .Cells(4, 1).BorderAround( , Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 2) = "Rate"
                .Cells(4, 2).BorderAround( , Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 3) = "Gross Advance Adjusted"
                .Cells(4, 3).BorderAround( , Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 4) = "CESS AMOUNT"
                .Cells(4, 4).BorderAround( , Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ' `i` starts on the column header row 4 and is raised before each write, so the
                ' first detail row lands in row 5.
                Dim i As Integer = 4
                For Each r As DataRow In Peobjds.Tables(1).Rows
                    i += 1
                    ' Lets the form process pending window messages while many rows are written.
                    Application.DoEvents()
                    .Cells(i, 1).Value = r.Item("PlaceofSupply")
                    .Cells(i, 1).BorderAround( , Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(i, 2).Value = Format(Val(r.Item("GSTPer")), "#0.00")
                    .Cells(i, 2).NumberFormat = "0.00"
                    .Cells(i, 2).BorderAround( , Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(i, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    .Cells(i, 3).Value = Format(Val(r.Item("TaxableValue")), "#0.00")
                    .Cells(i, 3).NumberFormat = "0.00"
                    .Cells(i, 3).BorderAround( , Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(i, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    ' Each amount is rounded to two decimals before it is summed. For example,
                    ' 100.456 formats to "100.46", which converts back to 100.46 and is added as
                    ' that value. A non-numeric value becomes 0 through `Val`.
                    TotalGrossAmt = TotalGrossAmt + Format(Val(r.Item("TaxableValue")), "#0.00")

                    .Cells(i, 4).Value = Format(Val(r.Item("ExciseAmt")), "#0.00")
                    .Cells(i, 4).NumberFormat = "0.00"
                    .Cells(i, 4).BorderAround( , Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(i, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                Next
                .Cells(2, 3).BorderAround( , Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ' The running total is written after the loop into C3, under the "Total Advance
                ' Adjusted" heading in C2.
                .Cells(3, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                .Cells(3, 3).NumberFormat = "0.00"
                .Cells(3, 3).Value = TotalGrossAmt
            End With

        Catch ex As Exception
            ' Any earlier failure ends the export here, and rows already written stay on the
            ' sheet.
            MsgBox(ex.Message)
        End Try

    End Sub

End Class
End Namespace
