' Fetches advance-adjustment summary data through a web service stored procedure and writes it
' into an Excel worksheet. ExportToAt builds a company filter, calls FillDatasetFromProcedure,
' turns the returned XML into a DataSet with GetDataSet, and then fills the sheet. The sheet gets
' a header block, a cess total from the first table and one row per record of the second table.
' Taxable values are summed into a gross total as the rows are written. The worksheet ws must
' already refer to an open sheet before this runs, and any error is only shown in a message box.
Option Strict Off
Option Explicit On

Imports ADODB
Imports Microsoft.VisualBasic
Imports System.Web.UI
Imports Microsoft.Office.Interop

Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR1
    Inherits System.Windows.Forms.Form
#Region "Variables"
#End Region
    Private Sub ExportToAt()
        Try
            Dim strCondition As String
            strCondition = ""

            ' Creating an instance of XmlDocument class
            Dim retXMLDoc As Xml.XmlDocument = New Xml.XmlDocument()
            Dim ds As DataSet
            Dim Grovalue As Double = 0
            ' Creating the Web Service instance
            Dim objWovenServ As New WovenServ.WovenService()
            ' Invoking the Web Service and receiving an Xml string
            ' containing the data
            ' In order to query the Web Service you need to generate
            ' a WovenServ.SqlParameter array that will store the parameters
            ' that need to be passed to the stored procedure
            ds = New DataSet()
            Dim objParam(0) As WovenServ.SqlParameter
            objParam(0) = New WovenServ.SqlParameter()
            ' The condition begins with "and" so that it can be appended to an existing filter,
            ' and Val turns gblCompId into a number, so a non-numeric id becomes 0.
            strCondition = strCondition + "and SBH.COMPANY_ID = " & Val(gblCompId) & ""

            objParam(0).ParameterName = "@Strcond"
            objParam(0).DbType = WovenServ.DbType.String
            objParam(0).Value = strCondition

            Dim Str1 As String
            ' The XML node returned by the service is serialized to a string because GetDataSet
            ' takes the XML as text.
            Str1 = objWovenServ.FillDatasetFromProcedure("ExportToB2B", objParam).OuterXml

            ds = GetDataSet(Str1, "")

            ' Only the table count is checked: if the first table exists but has no rows, the
            ' Rows(0) read below raises an exception that the Catch block reports, and a missing
            ' second table fails the same way.
            If (ds.Tables.Count = 0) Then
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
                .Range("A4:D4").Font.Color = ColorTranslator.ToOle(Color.Blue)


                .Cells(2, 3) = "TOTAL ADVANCED RECEIVED"
                .Cells(2, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(2, 4) = "TOTAL CESS"
                .Cells(2, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ' The total cess comes from the first row of the first table, formatted to two
                ' decimals as text and given a matching cell number format.
                .Cells(3, 4).Value = Format(Val(ds.Tables(0).Rows(0).Item("CessAmount")), "#0.00")
                .Cells(3, 4).NumberFormat = "0.00"
                .Cells(3, 4).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight

                .Cells(4, 1) = "Place of Supply"
                .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 2) = "Rate"
                .Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 3) = "Gross Advance Received"
                .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 4) = "CESS AMOUNT"
                .Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ' Rows 1 to 4 hold the titles, totals and column headers, so starting at 4 and
                ' incrementing first puts the first record on row 5.
                Dim sno As Integer = 4
                For Each dr As DataRow In ds.Tables(1).Rows
                    ' DoEvents lets the form repaint between the slow per-cell COM calls.
                    Application.DoEvents()
                    sno = sno + 1

                    .Cells(sno, 1).Value = dr("PlaceofSupply")
                    .Cells(sno, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(sno, 2).Value = Format(Val(dr("GSTPer")), "#0.00")
                    .Cells(sno, 2).NumberFormat = "0.00"
                    .Cells(sno, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(sno, 2).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight
                    .Cells(sno, 3).Value = Format(Val(dr("TaxableValue")), "#0.00")
                    .Cells(sno, 3).NumberFormat = "0.00"
                    .Cells(sno, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(sno, 3).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight
                    ' Format returns a string that Option Strict Off converts back to Double, so
                    ' each value is rounded before it is added, e.g. 100.456 adds 100.46.
                    Grovalue = Grovalue + Format(Val(dr("TaxableValue")), "#0.00")
                    .Cells(sno, 4).Value = Format(Val(dr("ExciseAmt")), "#0.00")
                    .Cells(sno, 4).NumberFormat = "0.00"
                    .Cells(sno, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(sno, 4).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight
                Next
                ' The header cell border is drawn again after the loop, although it was already
                ' set above.
                .Cells(2, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(3, 3).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight
                .Cells(3, 3).NumberFormat = "0.00"
                ' The gross total lands under "TOTAL ADVANCED RECEIVED"; rows of 100.456 and 50
                ' give 150.46.
                .Cells(3, 3).Value = Grovalue

            End With

        Catch ex As Exception
            ' Whatever was written before the failure stays on the sheet, since the error is only
            ' displayed.
            MsgBox(ex.Message)
        End Try

    End Sub

End Class
End Namespace
