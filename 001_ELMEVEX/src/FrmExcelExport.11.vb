' Builds an HSN summary sheet in an Excel worksheet from sales data for the date range and company
' chosen on the form. ExporttoHSN builds two SQL condition fragments: one filters sale bills by
' bill date and the other filters returns by return date. It passes both to the "ExportToHsn"
' stored procedure through WovenService and turns the XML reply into a DataSet with GetDataSet.
' The first result table fills A3, and each row of the second becomes one sheet row from row 5
' down. Running sums of those rows are written to row 3, under the headers in row 2.
#Region "Imports"
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports ELMEVEX.WovenServ
Imports System.Xml
Imports System.Math

#End Region
Namespace ELMEVEX
Partial Public Class FrmExcelExport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes into whatever worksheet the caller passes. It reads the form's date pickers and
    ''' TextBoxCompany.Tag, so those must be set before the call.
    ''' </summary>
    Private Sub ExporttoHSN(ByRef ws As Excel.Worksheet)
        Dim sTemp As String
        Dim sTemp1 As String

        Dim Qty As Double = 0
        ' Despite its name, this sums column E (taxable value plus all taxes and cess), and the
        ' result goes to E3. TotalTaxableAmt holds the plain taxable-value sum.
        Dim TotalTaxablevalue As Double = 0
        Dim TotalTaxableAmt As Double = 0
        Dim TotalIgst As Double = 0
        Dim TotalCgst As Double = 0
        Dim TotalSgst As Double = 0
        Dim TotalCess As Double = 0
        ' Any exception ends the export and shows its message. Cells written before the failure stay
        ' on the sheet.
        Try
            sTemp = ""
            sTemp1 = ""
            Dim strXMLOutput As String
            Dim oXmlDoc As New XmlDocument
            Dim objService As New WovenServ.WovenService
            Dim ds As New DataSet
            ' With "As New" on a multi-name Dim, each name gets its own new instance, so the two
            ' parameters are separate objects.
            Dim SParameter1, SParameter2 As New WovenServ.SqlParameter
            Dim sparameter() As WovenServ.SqlParameter
            ' Style 112 turns the bill date into yyyymmdd text, so BETWEEN compares strings. The
            ' bounds from DtToYMD must use the same eight-digit form for the range to be correct.
            ' The fragment starts with " and " so it can follow other conditions.
            sTemp = sTemp & " and  convert(varchar(10),sbh.Sales_Bill_Date,112) between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"

            ' Val gives 0 for an empty or non-numeric Tag, and then no company filter is added.
            ' Any other Tag text is pasted into the condition as it stands.
            If Val(TextBoxCompany.Tag) <> 0 Then
                sTemp = sTemp & " and  Sbh.Company_Id=" & TextBoxCompany.Tag
            End If

            ' Uses the same date bounds and company rule as the first fragment, but tests
            ' Return_date, so it is a separate filter for returns.
            sTemp1 = sTemp1 & " and  convert(varchar(10),sbh.Return_date,112) between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"

            If Val(TextBoxCompany.Tag) <> 0 Then
                sTemp1 = sTemp1 & " and  Sbh.Company_Id=" & TextBoxCompany.Tag
            End If

            ' These names must match the stored procedure's parameters, or the call fails and
            ' drops into the Catch.
            SParameter1.ParameterName = "@Strcond1"
            SParameter1.DbType = WovenServ.DbType.String
            SParameter1.Value = sTemp

            SParameter2.ParameterName = "@Strcond2"
            SParameter2.DbType = WovenServ.DbType.String
            SParameter2.Value = sTemp1

            sparameter = {SParameter1, SParameter2}
            ' The procedure's reply is turned back into XML text with OuterXml and then parsed
            ' into a DataSet by GetDataSet.
            strXMLOutput = objService.FillDatasetFromProcedure("ExportToHsn", sparameter).OuterXml
            ds = GetDataSet(strXMLOutput, "")
            ' Each of these checks leaves without touching the sheet and without a message. The
            ' export goes ahead only when there are exactly two tables and both have rows.
            If ds Is Nothing Then
                Exit Sub
            End If
            If ds.Tables.Count = 0 Then
                Exit Sub
            End If
            If ds.Tables(0).Rows.Count = 0 Then
                Exit Sub
            End If
            If ds.Tables.Count < 2 OrElse ds.Tables(1).Rows.Count = 0 Then
                Exit Sub
            End If
            If ds.Tables.Count > 2 Then
                Exit Sub
            End If

            ws.Columns("A:N").ColumnWidth = 28
            With ws
                .Columns(1).ColumnWidth = 15
                .Columns(2).ColumnWidth = 20
                .Columns(3).ColumnWidth = 20
                .Columns(4).ColumnWidth = 24
                .Columns(5).ColumnWidth = 24
                .Columns(6).ColumnWidth = 20
                .Columns(7).ColumnWidth = 24
                .Columns(8).ColumnWidth = 24
                ' UsedRange is taken at this moment, so the font and white fill affect only cells
                ' already in use. Cells written later are not covered.
                .UsedRange.Font.Name = "Times New Roman"
                .UsedRange.Interior.Color = System.Drawing.ColorTranslator.ToWin32(System.Drawing.Color.White)
                .Cells(1, 1) = "Summary For HSN(12)"
                ' The same thin grey border call is repeated for every header, data and total cell
                ' below.
                .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Range("A1:A1").Font.Bold = True
                .Range("A1:A1").Interior.Color = (System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.SteelBlue))
                .Range("A1:A1").Font.Color = (System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White))
                ' Rows 2 and 4 are the two header bands across A:K. Row 3 is left unbolded because
                ' it holds the count and the totals.
                .Range("A2:K2").Font.Size = 10
                .Range("A2:K2").Font.Bold = True
                .Range("A2:K2").Font.Name = "Times New Roman"
                .Range("A2:K2").Font.Bold = True
                .Range("A2:K2").Interior.Color = (System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.SteelBlue))
                .Range("A2:K2").Font.Color = (System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White))
                .Range("A3:K3").Font.Size = 11
                .Range("A3:K3").Font.Bold = False
                .Range("A3:K3").Font.Name = "Times New Roman"
                .Range("A4:K4").Font.Size = 10
                .Range("A4:K4").Font.Bold = True
                .Range("A4:K4").Font.Name = "Times New Roman"
                .Range("A4:K4").Interior.Color = (System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.LightSalmon))
                .Range("A4:K4").Font.Color = (System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black))

                .Cells(2, 1) = "No. of HSN"
                .Cells(2, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ' A3 takes Category_Id from the first row of the first table, shown under the "No.
                ' of HSN" header. Val makes a non-numeric value 0.
                .Cells(3, 1).Value = Val(ds.Tables(0).Rows(0)("Category_Id"))
                .Cells(3, 1).HorizontalAlignment = Excel.Constants.xlCenter


                .Cells(2, 5) = "Total Value"
                .Cells(2, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(3, 5).NumberFormat = "0.00"
                ' -4152 is Excel's right-align value. It is used for every numeric column here.
                .Cells(3, 5).HorizontalAlignment = -4152

                .Cells(2, 7) = "Total Taxable Value"
                .Cells(2, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(2, 8) = "Total Integrated Tax"
                .Cells(2, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(2, 9) = "Total Central Tax"
                .Cells(2, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(2, 10) = "Total State/UT Tax"
                .Cells(2, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(2, 11) = "Total Cess"
                .Cells(2, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(3, 11).NumberFormat = "0.00"
                .Cells(3, 11).HorizontalAlignment = -4152

                .Cells(4, 1) = "HSN"
                .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(4, 2) = "Description"
                .Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(4, 3) = "UQC"
                .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(4, 4) = "Total Quantity"
                .Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(4, 5) = "Total Value"
                .Cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(4, 6) = "Rate"
                .Cells(4, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(4, 7) = "Taxable Value"
                .Cells(4, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(4, 8) = "Integrated Tax Amount"
                .Cells(4, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(4, 9) = "Central Tax Amount"
                .Cells(4, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(4, 10) = "State/UT Tax Amount"
                .Cells(4, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(4, 11) = "Cess Amount"
                .Cells(4, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))


                ' The counter starts at the header row, so the first data row written is row 5.
                Dim i As Integer = 4
                For Each ro As DataRow In ds.Tables(1).Rows
                    ' DoEvents keeps the form painting during long exports. It also lets other
                    ' form events run while the sheet is half filled.
                    i = i + 1 : Application.DoEvents()
                    .Cells(i, 1).Value = ro("PHSNCode")
                    .Cells(i, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(i, 1).HorizontalAlignment = Excel.Constants.xlCenter

                    .Cells(i, 2).Value = ro("Description")
                    .Cells(i, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(i, 3).Value = ro("UQC")
                    .Cells(i, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(i, 3).HorizontalAlignment = Excel.Constants.xlCenter


                    ' Format returns text rounded to two decimals. NumberFormat then keeps the
                    ' display at two places.
                    .Cells(i, 4).Value = Format(Val(ro("Qty")), "#0.00")
                    .Cells(i, 4).NumberFormat = "0.00"
                    .Cells(i, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    ' Sums the taxable value, the three taxes and the cess amount, then rounds
                    ' through Format and converts the text back to Double. Example: 1000 + 0 + 90
                    ' + 90 + 12.5 gives "1192.50", which is stored as 1192.5.
                    Dim TotalValue As Double = Format(Val(ro("TaxableValue")) + Val(ro("IGST")) + Val(ro("CGST")) + Val(ro("SGST")) + Val(ro("ExciseAmt")), "#0.00")
                    .Cells(i, 5).Value = TotalValue
                    .Cells(i, 5).NumberFormat = "0.00"
                    .Cells(i, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(i, 5).HorizontalAlignment = -4152
                    ' Adding an already rounded row value and rounding again keeps E3 equal to the
                    ' sum of the amounts shown in column E.
                    TotalTaxablevalue = Format(Val(TotalTaxablevalue + TotalValue), "#0.00")

                    .Cells(i, 6).Value = Format(Val(ro("GSTPer")), "#0.00")
                    .Cells(i, 6).NumberFormat = "0.00"
                    .Cells(i, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(i, 6).HorizontalAlignment = -4152

                    .Cells(i, 7).Value = Format(Val(ro("TaxableValue")), "#0.00")
                    .Cells(i, 7).NumberFormat = "0.00"
                    .Cells(i, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(i, 7).HorizontalAlignment = -4152

                    ' Each row's taxable value is rounded to two places before it is added, so G3
                    ' matches the column G values as shown.
                    TotalTaxableAmt = TotalTaxableAmt + Format(Val(ro("TaxableValue")), "#0.00")

                    .Cells(i, 8).Value = Format(Val(ro("IGST")), "#0.00")
                    .Cells(i, 8).NumberFormat = "0.00"
                    .Cells(i, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(i, 8).HorizontalAlignment = -4152


                    ' The IGST and CGST totals add the same rounded values written to columns H
                    ' and I.
                    TotalIgst = TotalIgst + Format(Val(ro("IGST")), "#0.00")

                    .Cells(i, 9).Value = Format(Val(ro("CGST")), "#0.00")
                    .Cells(i, 9).NumberFormat = "0.00"
                    .Cells(i, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(i, 9).HorizontalAlignment = -4152

                    TotalCgst = TotalCgst + Format(Val(ro("CGST")), "#0.00")

                    ' Unlike columns D to I, the raw field value goes in here. The cell can hold
                    ' more than two decimals while showing two, but J3 adds the rounded values.
                    .Cells(i, 10).Value = ro("SGST")
                    .Cells(i, 10).NumberFormat = "0.00"
                    .Cells(i, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(i, 10).HorizontalAlignment = -4152

                    TotalSgst = TotalSgst + Format(Val(ro("SGST")), "#0.00")

                    ' Cess is written raw like SGST, while TotalCess adds the rounded figure. The
                    ' same cess amount is also part of each row's column E total.
                    .Cells(i, 11).Value = ro("ExciseAmt")
                    .Cells(i, 11).NumberFormat = "0.00"
                    .Cells(i, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(i, 11).HorizontalAlignment = -4152

                    TotalCess = TotalCess + Format(Val(ro("ExciseAmt")), "#0.00")

                Next

                ' E2's border and E3's format were set earlier and are set again here. E3 finally
                ' receives the column E sum.
                .Cells(2, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(3, 5).HorizontalAlignment = -4152
                .Cells(3, 5).NumberFormat = "0.00"
                .Cells(3, 5).Value = TotalTaxablevalue

                .Cells(2, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(3, 7).HorizontalAlignment = -4152
                .Cells(3, 7).NumberFormat = "0.00"
                ' G3 holds the taxable-value total, which does not include tax or cess.
                .Cells(3, 7).Value = TotalTaxableAmt


                .Cells(2, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(3, 8).HorizontalAlignment = -4152
                .Cells(3, 8).NumberFormat = "0.00"
                .Cells(3, 8).Value = TotalIgst

                .Cells(2, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(3, 9).HorizontalAlignment = -4152
                .Cells(3, 9).NumberFormat = "0.00"
                .Cells(3, 9).Value = TotalCgst

                .Cells(2, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(3, 10).HorizontalAlignment = -4152
                .Cells(3, 10).NumberFormat = "0.00"
                .Cells(3, 10).Value = TotalSgst


                .Cells(2, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(3, 11).HorizontalAlignment = -4152
                .Cells(3, 11).NumberFormat = "0.00"
                .Cells(3, 11).Value = TotalCess

            End With

        Catch ex As Exception
            ' The exception is not rethrown, so the caller cannot tell a failed export from a
            ' successful one.
            MsgBox(ex.Message)

        End Try

    End Sub

End Class
End Namespace
