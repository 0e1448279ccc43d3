' Fills the Excel worksheet held in ws with the CDNR(9B) note sheet for one company and date
' range. Exportcdnr builds a condition string from the form's company and date pickers and sends
' it as the single @Strcond parameter to the ExportToCDNR procedure through WovenService.
' GetDataSet turns the returned XML into a DataSet. Its first table fills the one-row summary in
' rows 2 and 3, and a second table, when present, fills one row per note from row 5 down. With no
' tables at all, only the headings and zero totals are written; ws must already refer to a
' worksheet before the call.
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports Excel = Microsoft.Office.Interop.Excel
Imports excel_Renamed = Microsoft.Office.Interop.Excel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Newtonsoft.Json
Imports ELMEVEX.WovenServ
Imports System.Xml
Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR2B
    Inherits System.Windows.Forms.Form
#Region "Excel Export Methods"
    ''' <summary>
    ''' Writes straight into ws and returns nothing. Any exception ends the export at that point
    ''' with a message box, and whatever cells were already written stay on the sheet.
    ''' </summary>
    Private Sub Exportcdnr()
        ' Running total of each detail row's taxable value, rounded to two places, written to L3
        ' after the loop. It stays 0 when no detail table comes back.
        Dim sum As Double = 0
        Try
            ' Every clause appended to Strcond begins with " and ", so the text is a chain of
            ' extra conditions, not a full WHERE clause.
            Dim Strcond As String = ""

            Dim Invdoc As XmlDocument = New XmlDocument()
            Dim ob As New WovenService
            Dim param(0) As SqlParameter
            Dim objDs As New DataSet
            Dim Paramobj As SqlParameter
            Dim st As String
            ' Val returns 0 for an empty or non-numeric Tag, so the company clause is left out and
            ' no single company is picked. A Tag of "12" adds " and  CN.Company_Id=12".
            If Val(TextBoxCompany.Tag) <> 0 Then
                Strcond = Strcond & " and  CN.Company_Id=" & TextBoxCompany.Tag.ToString
            End If
            ' Style 112 turns Return_date into yyyymmdd text, dropping the time of day. The
            ' comparison is then on that text against the DtToYMD values, and between includes
            ' both end days.
            Strcond = Strcond & " and  convert(varchar(10),CN.Return_date,112) between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
            ' The whole condition text travels as one string value under the name @Strcond.
            Paramobj = New SqlParameter()
            Paramobj.ParameterName = "@Strcond"
            Paramobj.DbType = ELMEVEX.WovenServ.DbType.String
            Paramobj.Value = Strcond
            param(0) = Paramobj
            ' The service hands back an XmlDocument. Its OuterXml is parsed again by GetDataSet,
            ' and the code below reads table 0 as the summary and table 1 as the note rows.
            st = ob.FillDatasetFromProcedure("ExportToCDNR", param).OuterXml
            objDs = GetDataSet(st, "")
            ' No tables means nothing to report: the same layout is drawn with zero totals, and
            ' the method exits before any row data is read.
            If objDs.Tables.Count = 0 Then
                ' A:O all get width 28 first, then columns 1 to 13 are set one by one, so only N
                ' and O keep the blanket width.
                ws.Columns("A:O").ColumnWidth = 28
                With ws
                    .UsedRange.Font.Name = "Times New Roman"
                    .UsedRange.Interior.Color = ColorTranslator.ToWin32(Color.White)
                    .Columns(1).ColumnWidth = 28
                    .Columns(2).ColumnWidth = 15
                    .Columns(3).ColumnWidth = 18
                    .Columns(4).ColumnWidth = 28
                    .Columns(5).ColumnWidth = 15
                    .Columns(6).ColumnWidth = 15
                    .Columns(7).ColumnWidth = 15
                    .Columns(8).ColumnWidth = 28
                    .Columns(9).ColumnWidth = 28
                    .Columns(10).ColumnWidth = 28
                    .Columns(11).ColumnWidth = 28
                    .Columns(12).ColumnWidth = 28
                    .Columns(13).ColumnWidth = 28

                    .Cells(1, 1) = "Summary For CDNR(9B)"
                    ' Thin grey border around one cell. The same call follows every heading and
                    ' data cell in both branches.
                    .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    With .Range("A1:A1")
                        .Font.Bold = True
                        .Interior.Color = ColorTranslator.ToOle(Color.SteelBlue)
                        .Font.Color = ColorTranslator.ToOle(Color.White)
                    End With
                    ' Row 2 holds the summary labels in white on steel blue. Row 3 holds their
                    ' values in plain 11-point text, and row 4 holds the column headings on
                    ' salmon.
                    With .Range("A2:M2")
                        .Font.Size = 10
                        .Font.Bold = True
                        .Font.Name = "Times New Roman"
                        .Font.Bold = True
                        .Interior.Color = ColorTranslator.ToOle(Color.SteelBlue)
                        .Font.Color = ColorTranslator.ToOle(Color.White)
                    End With

                    With .Range("A3:L3")
                        .Font.Size = 11
                        .Font.Bold = False
                        .Font.Name = "Times New Roman"
                    End With
                    With .Range("A4:M4")
                        .Font.Size = 10
                        .Font.Bold = True
                        .Font.Name = "Times New Roman"
                        .Font.Bold = True
                        .Interior.Color = ColorTranslator.ToOle(Color.LightSalmon)
                        .Font.Color = ColorTranslator.ToOle(Color.Black)
                    End With
                    .Cells(2, 1) = "No. of Recipients"
                    .Cells(2, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ' With no table returned, the summary figures are zero.
                    .Cells(3, 1).Value = "0"
                    .Cells(3, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                    .Cells(2, 3) = "No. of Notes"
                    .Cells(2, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(3, 3).Value = "0"
                    .Cells(3, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                    .Cells(2, 9) = "Total Note Value"
                    .Cells(2, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ' Format(0, "#0.00") gives the text "0.00", matching how the populated branch
                    ' shows its money totals.
                    .Cells(3, 9).Value = Format(0, "#0.00")
                    .Cells(3, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                    .Cells(2, 13) = "Total Cess"
                    .Cells(2, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(3, 13).Value = Format(0, "#0.00")
                    ' The cess total is right-aligned while the other summary values are centred,
                    ' in both branches.
                    .Cells(3, 13).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight


                    .Cells(4, 1) = "GSTIN/UIN of Recipient"
                    .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 2) = "Receiver Name"
                    .Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    .Cells(4, 3) = "Note Number"
                    .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    .Cells(4, 4) = "Note Date"
                    .Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 5) = "Note Type"
                    .Cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 6) = "Place Of Supply"
                    .Cells(4, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 7) = "Reverse Charge"
                    .Cells(4, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 8) = "Note Supply Type"
                    .Cells(4, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 9) = "Note Value"
                    .Cells(4, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 10) = "Applicable % of Tax Rate"
                    .Cells(4, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 11) = "Rate"
                    .Cells(4, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 12) = "Taxable Value"
                    .Cells(4, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 13) = "Cess Amount"
                    .Cells(4, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                End With

                Exit Sub
            End If
            ws.Columns("A:O").ColumnWidth = 28
            With ws
                .UsedRange.Font.Name = "Times New Roman"
                .UsedRange.Interior.Color = ColorTranslator.ToWin32(Color.White)
                .Columns(1).ColumnWidth = 28
                .Columns(2).ColumnWidth = 15
                .Columns(3).ColumnWidth = 18
                .Columns(4).ColumnWidth = 28
                ' Columns E and F are wider here (18 and 28) than in the empty-result layout (15
                ' and 15).
                .Columns(5).ColumnWidth = 18
                .Columns(6).ColumnWidth = 28
                .Columns(7).ColumnWidth = 15
                .Columns(8).ColumnWidth = 28
                .Columns(9).ColumnWidth = 28
                .Columns(10).ColumnWidth = 28
                .Columns(11).ColumnWidth = 28
                .Columns(12).ColumnWidth = 28
                .Columns(13).ColumnWidth = 28

                .Cells(1, 1) = "Summary For CDNR(9B)"
                .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                With .Range("A1:A1")
                    .Font.Bold = True
                    .Interior.Color = ColorTranslator.ToOle(Color.SteelBlue)
                    .Font.Color = ColorTranslator.ToOle(Color.White)
                End With
                With .Range("A2:M2")
                    .Font.Size = 10
                    .Font.Bold = True
                    .Font.Name = "Times New Roman"
                    .Font.Bold = True
                    .Interior.Color = ColorTranslator.ToOle(Color.SteelBlue)
                    .Font.Color = ColorTranslator.ToOle(Color.White)
                End With

                With .Range("A3:L3")
                    .Font.Size = 11
                    .Font.Bold = False
                    .Font.Name = "Times New Roman"
                End With
                With .Range("A4:M4")
                    .Font.Size = 10
                    .Font.Bold = True
                    .Font.Name = "Times New Roman"
                    .Font.Bold = True
                    .Interior.Color = ColorTranslator.ToOle(Color.LightSalmon)
                    .Font.Color = ColorTranslator.ToOle(Color.Black)
                End With
                .Cells(2, 1) = "No. of Recipients"
                .Cells(2, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ' Only row 0 of the summary table is read. If that table has no rows, this line
                ' throws, the Catch shows the message, and the sheet is left with headings only.
                .Cells(3, 1).Value = Trim(objDs.Tables(0).Rows(0).Item("TotalRecipients"))
                .Cells(3, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                .Cells(2, 3) = "No. of Notes"
                .Cells(2, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(3, 3).Value = Trim(objDs.Tables(0).Rows(0).Item("TotalCdrinvoice"))
                .Cells(3, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                .Cells(2, 9) = "Total Note Value"
                .Cells(2, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ' Val reads the leading numeric part of the value, and Format rounds to two
                ' places, so 1234.5 is written as "1234.50".
                .Cells(3, 9).Value = Format(Val(objDs.Tables(0).Rows(0).Item("TotalValue")), "#0.00")
                .Cells(3, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                .Cells(2, 13) = "Total Cess"
                .Cells(2, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(3, 13).Value = Format((Val(objDs.Tables(0).Rows(0).Item("CessAmount"))), "#0.00")
                .Cells(3, 13).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight


                .Cells(4, 1) = "GSTIN/UIN of Recipient"
                .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(4, 2) = "Receiver Name"
                .Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(4, 3) = "Note Number"
                .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                .Cells(4, 4) = "Note Date"
                .Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 5) = "Note Type"
                .Cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 6) = "Place Of Supply"
                .Cells(4, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 7) = "Reverse Charge"
                .Cells(4, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 8) = "Note Supply Type"
                .Cells(4, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 9) = "Note Value"
                .Cells(4, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 10) = "Applicable % of Tax Rate"
                .Cells(4, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 11) = "Rate"
                .Cells(4, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 12) = "Taxable Value"
                .Cells(4, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 13) = "Cess Amount"
                .Cells(4, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ' icnt starts on the heading row and is raised before each write, so the first
                ' note lands in row 5 and the rest follow with no gaps.
                Dim icnt As Integer = 4
                ' Note rows are read only when exactly two tables came back. Any other count
                ' writes no rows and leaves sum at 0, so L3 then shows 0.00.
                If objDs.Tables.Count = 2 Then
                    For Each dr As DataRow In objDs.Tables(1).Rows
                        icnt = icnt + 1
                        ' Lets the form repaint and handle input between rows while a long list is
                        ' written through Excel. This also means other UI events can run in the
                        ' middle of the export.
                        Application.DoEvents()
                        .Cells(icnt, 1).Value = dr("GSTNo")
                        .Cells(icnt, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(icnt, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                        .Cells(icnt, 2).Value = dr("Customer_Name")
                        .Cells(icnt, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(icnt, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                        ' The note number goes into a text-formatted cell, so a number-like one
                        ' such as 00123 keeps its leading zeros.
                        .Cells(icnt, 3).NumberFormat = "@"
                        .Cells(icnt, 3).Value = dr("Invoice_No").ToString()
                        .Cells(icnt, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(icnt, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                        .Cells(icnt, 4).Value = dr("Return_date")
                        .Cells(icnt, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(icnt, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                        ' The display format is applied after the value, so Excel shows the date
                        ' as day, short month name and two-digit year.
                        .Cells(icnt, 4).NumberFormat = "dd-MMM-yy"

                        .Cells(icnt, 5).Value = dr("DType")
                        .Cells(icnt, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        .Cells(icnt, 6).Value = dr("PlaceofSupply")
                        .Cells(icnt, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        ' Reverse Charge is written as "N" on every row; no field of the row is
                        ' consulted.
                        .Cells(icnt, 7).Value = "N"
                        .Cells(icnt, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(icnt, 7).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                        .Cells(icnt, 8).Value = dr("Invoice_Type")
                        .Cells(icnt, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(icnt, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                        ' The amount is rounded to two places before it reaches the cell, and the
                        ' cell's number format also shows two decimals.
                        .Cells(icnt, 9).Value = Format((Val(dr("Net_Amount"))), "#0.00")
                        .Cells(icnt, 9).NumberFormat = "0.00"
                        .Cells(icnt, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(icnt, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                        ' Column 10, "Applicable % of Tax Rate", is never written for any row.
                        ' GSTPer fills the Rate column instead.
                        .Cells(icnt, 11).Value = Format((Val(dr("GSTPer"))), "#0.00")
                        .Cells(icnt, 11).NumberFormat = "0.00"
                        .Cells(icnt, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(icnt, 11).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                        .Cells(icnt, 12).Value = Format((Val(dr("TaxableValue"))), "#0.00")
                        .Cells(icnt, 12).NumberFormat = "0.00"
                        .Cells(icnt, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(icnt, 12).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        ' Format returns text, which is converted back to Double for the addition,
                        ' so each addend is already rounded. A taxable value of 100.456 adds
                        ' 100.46, the same figure shown in the cell.
                        sum = sum + Format((Val(dr("TaxableValue"))), "#0.00")

                        ' The Cess Amount column is filled from the ExciseAmt field of each row.
                        .Cells(icnt, 13).Value = Format((Val(dr("ExciseAmt"))), "#0.00")
                        .Cells(icnt, 13).NumberFormat = "0.00"
                        .Cells(icnt, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(icnt, 13).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    Next
                End If
                ' Unlike the other totals, Total Taxable Value comes from the rows just written,
                ' not from the summary table. It can only be placed after the loop, once sum is
                ' complete, and the empty-result branch never writes L2 or L3.
                .Cells(2, 12) = "Total Taxable Value"
                .Cells(2, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(3, 12).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                .Cells(3, 12).NumberFormat = "0.00"
                ' The number format is set before the value, so the Double total shows with two
                ' decimals.
                .Cells(3, 12).Value = sum
            End With
        Catch ex As Exception
            ' Only the message text is shown. The exception is not rethrown, so the caller carries
            ' on as if the export had finished.
            MsgBox(ex.Message)
        End Try


    End Sub
#End Region
End Class
End Namespace
