' Fills an Excel worksheet with a B2CL sales summary and invoice list for the company and date
' range chosen on the form. Exportb2cl turns TextBoxCompany's tag and the two date pickers into a
' SQL condition string. It hands that string to the ExportToB2CL stored procedure through the
' WovenService web service, then rebuilds the XML reply as a DataSet with GetDataSet. The first
' result table supplies the summary totals and the second supplies the invoice rows; with no
' tables, only the headings and zero totals are written. Every cell is set through Excel interop
' on the worksheet passed in.
#Region "Imports"
Imports System.Runtime.InteropServices.Marshal
Imports System.Web.Mail
Imports System.Windows.Forms
Imports System.Xml
Imports ADODB
Imports BarcodeLib.Barcode.WinForms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Excel = Microsoft.Office.Interop.Excel
Imports Microsoft.VisualBasic.ApplicationServices
Imports CallType = Microsoft.VisualBasic.CallType
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Constants
Imports Microsoft.VisualBasic.ControlChars
Imports Microsoft.VisualBasic.FileIO
Imports ELMEVEX.FpreadHelper
Imports ELMEVEX.Reports

Imports FPUSpreadADO
Imports AxFPUSpreadADO

Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Imports System.Web




Imports System.Web.UI
#End Region

Namespace ELMEVEX
Partial Public Class FrmExcelExport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the B2CL sheet: summary labels and values in rows 1 to 3, column headers in row 4,
    ''' then one invoice per row from row 5. Any exception ends the export with its message,
    ''' leaving whatever was already written on the sheet.
    ''' </summary>
    Private Sub Exportb2cl(ByRef ws As Excel.Worksheet)
        ' Everything below runs inside one Try, so a failure in the service call, the data
        ' conversion or any Excel call stops the export at that point and is reported only through
        ' a message box.
        Try
            Dim StrCondition As String = ""
            ' Running sum of the per-row taxable values, written to G3 after the invoice loop; it
            ' stays 0 when no invoice rows are written.
            Dim TotalTax As Double = 0.0

            Dim XmlDoc As New XmlDocument
            Dim sXmlData As String

            ' The procedure gets a single parameter, @Strcond, carrying the condition text built
            ' below.
            Dim objService As New WovenServ.WovenService
            Dim sqlParams As WovenServ.SqlParameter()
            Dim ProcParam As New WovenServ.SqlParameter

            Dim DsSaExport As New DataSet

            ' Val gives 0 for an empty or non-numeric tag, and then the company filter is dropped
            ' so all companies are included; a tag of "12" adds " and Sbh.Company_Id=12".
            If Val(TextBoxCompany.Tag) <> 0 Then
                StrCondition = StrCondition & " and  Sbh.Company_Id=" & Val(TextBoxCompany.Tag).ToString
            End If

            ' Style 112 renders the bill date as yyyymmdd text, so the range test is a string
            ' comparison that follows date order only if DtToYMD produces the same eight-digit
            ' form; for example, yyyymm15 falls between yyyymm01 and yyyymm31. BETWEEN makes both
            ' ends inclusive. Each fragment begins with " and ", so the finished string only works
            ' when joined after an existing condition.
            StrCondition = StrCondition & " and  convert(varchar(10),sbh.Sales_Bill_Date,112) between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"

            ProcParam.ParameterName = "@Strcond"
            ProcParam.DbType = WovenServ.DbType.String
            ProcParam.Value = StrCondition

            sqlParams = {ProcParam}

            ' The procedure's result is reduced to its outer XML and rebuilt as a DataSet by
            ' GetDataSet; the number of tables in that DataSet picks the branch below.
            sXmlData = objService.FillDatasetFromProcedure("ExportToB2CL", sqlParams).OuterXml
            DsSaExport = GetDataSet(sXmlData, "")

            ' With no result tables, the sheet still gets the full header layout, with "0" and
            ' 0.00 in the summary cells, so an empty period yields a blank template rather than an
            ' empty sheet.
            If DsSaExport.Tables.Count = 0 Then
                With ws
                    .Columns("A:K").ColumnWidth = 28
                    With .Columns(1)
                        .ColumnWidth = 22
                    End With
                    With .Columns(2)
                        .ColumnWidth = 20
                    End With

                    With .Columns(3)
                        .ColumnWidth = 20
                    End With

                    With .Columns(4)
                        .ColumnWidth = 24
                    End With

                    With .Columns(5)
                        .ColumnWidth = 24
                    End With

                    With .Columns(6)
                        .ColumnWidth = 20
                    End With

                    With .Columns(7)
                        .ColumnWidth = 24
                    End With

                    With .Columns(8)
                        .ColumnWidth = 24
                    End With

                    With .Columns(9)
                        .ColumnWidth = 24
                    End With


                    ' UsedRange is read before this method writes any value, so the font and white
                    ' fill reach only the cells already in use on the sheet; the cells written
                    ' later get their styling from the explicit range formatting below.
                    .UsedRange.Font.Name = "Times New Roman"
                    .UsedRange.Interior.Color = ColorTranslator.ToWin32(Color.White)

                    ' A1 holds the title, row 2 holds the labels and row 3 the matching values;
                    ' C2, G2 and H2 get borders but no label text.
                    .Cells(1, 1) = "Summary For B2CL(5)"
                    .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Range("A1:A1").Font.Bold = True
                    .Range("A1:A1").Interior.Color = ColorTranslator.ToOle(Color.SteelBlue)
                    .Range("A1:A1").Font.Color = ColorTranslator.ToOle(Color.White)

                    .Range("A2:I2").Font.Size = 10
                    .Range("A2:I2").Font.Bold = True
                    .Range("A2:I2").Font.Name = "Times New Roman"
                    .Range("A2:I2").Interior.Color = ColorTranslator.ToOle(Color.SteelBlue)
                    .Range("A2:I2").Font.Color = ColorTranslator.ToOle(Color.White)

                    .Range("A3:I3").Font.Size = 11
                    .Range("A3:I3").Font.Bold = False
                    .Range("A3:I3").Font.Name = "Times New Roman"

                    .Range("A4:I4").Font.Size = 10
                    .Range("A4:I4").Font.Bold = True
                    .Range("A4:I4").Font.Name = "Times New Roman"
                    .Range("A4:I4").Interior.Color = ColorTranslator.ToOle(Color.LightSalmon)
                    .Range("A4:I4").Font.Color = ColorTranslator.ToOle(Color.Black)


                    .Cells(2, 1) = "No. of Invoices"
                    .Cells(2, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ' With no tables there are no invoices, so the count is "0", centred under its label.
                    .Cells(3, 1).Value = "0"
                    .Cells(3, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                    .Cells(2, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ' Stored as the text "0.00"; the number format keeps two decimals on display.
                    .Cells(3, 3).Value = Format(0, "#0.00")
                    .Cells(3, 3).NumberFormat = "0.00"
                    .Cells(3, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    .Cells(2, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(2, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    ' The cess total in H3 is written as zero, like the invoice value in C3; G3
                    ' gets no total in this branch.
                    .Cells(3, 8).Value = Format(0, "#0.00")
                    .Cells(3, 3).NumberFormat = "0.00"
                    .Cells(3, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    .Cells(4, 1) = "Invoice Number"
                    .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 2) = "Invoice date"
                    .Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 3) = "Invoice Value"
                    .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 4) = "Place Of Supply"
                    .Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 5) = "Applicable % of Tax Rate"
                    .Cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 6) = "Rate"
                    .Cells(4, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 7) = "Taxable Value"
                    .Cells(4, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 8) = "Cess Amount"
                    .Cells(4, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 9) = "E-Commerce GSTIN"
                    .Cells(4, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))


                End With

            Else 'if record exist
                ' Same layout as the empty branch, but the summary values come from the first row
                ' of the first result table, and invoice rows are added only when a second table
                ' is present.
                With ws
                    .Columns("A:K").ColumnWidth = 28
                    With .Columns(1)
                        .ColumnWidth = 22
                    End With
                    With .Columns(2)
                        .ColumnWidth = 20
                    End With

                    With .Columns(3)
                        .ColumnWidth = 20
                    End With

                    With .Columns(4)
                        .ColumnWidth = 24
                    End With

                    With .Columns(5)
                        .ColumnWidth = 24
                    End With

                    With .Columns(6)
                        .ColumnWidth = 20
                    End With

                    With .Columns(7)
                        .ColumnWidth = 24
                    End With

                    With .Columns(8)
                        .ColumnWidth = 24
                    End With

                    With .Columns(9)
                        .ColumnWidth = 24
                    End With


                    .UsedRange.Font.Name = "Times New Roman"
                    .UsedRange.Interior.Color = ColorTranslator.ToWin32(Color.White)

                    .Cells(1, 1) = "Summary For B2CL(5)"
                    .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Range("A1:A1").Font.Bold = True
                    .Range("A1:A1").Interior.Color = ColorTranslator.ToOle(Color.SteelBlue)
                    .Range("A1:A1").Font.Color = ColorTranslator.ToOle(Color.White)

                    .Range("A2:I2").Font.Size = 10
                    .Range("A2:I2").Font.Bold = True
                    .Range("A2:I2").Font.Name = "Times New Roman"
                    .Range("A2:I2").Interior.Color = ColorTranslator.ToOle(Color.SteelBlue)
                    .Range("A2:I2").Font.Color = ColorTranslator.ToOle(Color.White)

                    .Range("A3:K3").Font.Size = 11
                    .Range("A3:K3").Font.Bold = False
                    .Range("A3:K3").Font.Name = "Times New Roman"

                    .Range("A4:I4").Font.Size = 10
                    .Range("A4:I4").Font.Bold = True
                    .Range("A4:I4").Font.Name = "Times New Roman"
                    .Range("A4:I4").Interior.Color = ColorTranslator.ToOle(Color.LightSalmon)
                    .Range("A4:I4").Font.Color = ColorTranslator.ToOle(Color.Black)


                    .Cells(2, 1) = "No.of Invoices"
                    .Cells(2, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ' Row 0 of table 0 must exist; if the procedure returns that table empty, this
                    ' indexing throws and the Catch shows the error with only the headings written
                    ' so far.
                    .Cells(3, 1).Value = Trim(DsSaExport.Tables(0).Rows(0)!Totalinvoice)
                    .Cells(3, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                    .Cells(2, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ' Val reads the leading number of the field's text, so a non-numeric total
                    ' shows as 0.00; Format then rounds to two places, so 1234.567 is written as
                    ' "1234.57".
                    .Cells(3, 3).Value = Format(Val(DsSaExport.Tables(0).Rows(0)!TotalValue), "#0.00")
                    .Cells(3, 3).NumberFormat = "0.00"
                    .Cells(3, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    .Cells(2, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(2, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(3, 8).Value = Format(Val(DsSaExport.Tables(0).Rows(0)!CessAmount), "#0.00")
                    .Cells(3, 8).NumberFormat = "0.00"
                    .Cells(3, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    .Cells(4, 1) = "Invoice Number"
                    .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 2) = "Invoice date"
                    .Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 3) = "Invoice Value"
                    .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 4) = "Place Of Supply"
                    .Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 5) = "Applicable % of Tax Rate"
                    .Cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 6) = "Rate"
                    .Cells(4, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 7) = "Taxable Value"
                    .Cells(4, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 8) = "Cess Amount"
                    .Cells(4, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 9) = "E-Commerce GSTIN"
                    .Cells(4, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    ' The row counter starts at the header row and is advanced before each write,
                    ' so the first invoice lands on row 5.
                    Dim i As Integer = 4
                    ' Invoice rows are written only when exactly two tables come back; any other
                    ' count leaves the sheet with the summary and headings alone.
                    If DsSaExport.Tables.Count = 2 Then
                        For Each DrSaExport As DataRow In DsSaExport.Tables(1).Rows

                            i = i + 1
                            ' Lets the form process pending window messages between rows so the
                            ' interface stays responsive during a long export, which also means
                            ' other events on the form can run while this loop is in progress.
                            Application.DoEvents()
                            .Cells(i, 1).Value = DrSaExport!Invoice_No
                            .Cells(i, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(i, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                            .Cells(i, 2).Value = DrSaExport!Sales_Bill_Date
                            .Cells(i, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(i, 2).NumberFormat = "dd-MMM-yy"
                            .Cells(i, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                            ' The net amount is rounded to two decimals as text by Format, and the
                            ' number format keeps both decimals visible, so 99.5 shows as 99.50.
                            .Cells(i, 3).Value = Format(Val(DrSaExport!Net_Amount), "#0.00")
                            .Cells(i, 3).NumberFormat = "0.00"
                            .Cells(i, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(i, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                            .Cells(i, 4).Value = DrSaExport!PlaceofSupply
                            .Cells(i, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            ' The applicable-rate column is left empty on every row but still gets
                            ' its border and centring, so the table grid stays unbroken.
                            .Cells(i, 5).Value = ""
                            .Cells(i, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(i, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                            .Cells(i, 6).Value = Format(Val(DrSaExport!GSTPer), "#0.00")
                            .Cells(i, 6).NumberFormat = "0.00"
                            .Cells(i, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(i, 6).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                            .Cells(i, 7).Value = Format(Val(DrSaExport!TaxableValue), "#0.00")
                            .Cells(i, 7).NumberFormat = "0.00"
                            .Cells(i, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(i, 7).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                            ' Each taxable value is rounded to two decimals by Format and
                            ' converted back to a number before being added, so the total is a sum
                            ' of rounded values: 100.456 and 50.004 give 100.46 + 50.00 = 150.46.
                            TotalTax = TotalTax + Format(Val(DrSaExport!TaxableValue), "#0.00")
                            .Cells(i, 8).Value = Format(Val(DrSaExport!ExciseAmt), "#0.00")
                            .Cells(i, 8).NumberFormat = "0.00"
                            .Cells(i, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(i, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                            ' The "@" text format is applied after the value is written, so it
                            ' governs later entries typed into the cell rather than how this value
                            ' was stored.
                            .Cells(i, 9).Value = DrSaExport!E_Commerce_GSTIN
                            .Cells(i, 9).NumberFormat = "@"
                        Next
                        ' The taxable total is written to G3 under the bordered G2 cell only after
                        ' every invoice row has been added to it.
                        .Cells(2, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(3, 7).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        .Cells(3, 7).NumberFormat = "0.00"
                        .Cells(3, 7).Value = TotalTax

                    End If

                End With
            End If

        Catch ex As Exception
            ' The message is the only sign of failure; the method returns normally, so the caller
            ' cannot tell a partly written sheet from a complete one.
            MsgBox(ex.Message)
        End Try
    End Sub


End Class
End Namespace
