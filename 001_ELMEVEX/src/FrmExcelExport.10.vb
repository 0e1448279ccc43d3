' Runs the "ExportToB2B" procedure through WovenService for the current company, turns the XML it
' returns into a DataSet, and writes a summary of nil-rated, exempted and non-GST supplies into
' the worksheet held in ws. The worksheet must already be open before ExportToexamp runs.
Imports Excel = Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop
Imports ELMEVEX.ClsExportExcel
Imports System.Drawing.Printing
Imports System.Windows.Forms


Namespace ELMEVEX
Partial Public Class FrmExcelExport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stops with a message if nothing comes back; otherwise it sets the column widths, writes the
    ''' headings and borders, and puts one value in row 3.
    ''' </summary>
    Private Sub ExportToexamp()
        Try
            Dim strCondition As String = ""
            Dim i As Long = 0
            Dim Xmldoc As New Xml.XmlDocument
            Dim objBL As New WovenServ.WovenService
            Dim spar() As WovenServ.SqlParameter
            Dim str As String
            Dim dsResult As New DataSet
            Dim objParam As New WovenServ.SqlParameter
            ' The condition starts with "and", so it is a fragment to be joined onto a filter, not
            ' a full clause. Val turns gblCompId into a number, so a non-numeric id becomes 0.
            strCondition = strCondition & "and SBH.COMPANY_ID = " & Val(gblCompId)
            objParam.ParameterName = "@Strcond"
            objParam.DbType = WovenServ.DbType.String
            objParam.Value = strCondition
            spar = New WovenServ.SqlParameter() {objParam}
            ' The procedure's result arrives as an XML document, and its OuterXml text is handed
            ' to GetDataSet to rebuild a DataSet.
            str = objBL.FillDatasetFromProcedure("ExportToB2B", spar).OuterXml
            dsResult = GetDataSet(str, "")
            ' This guard protects the Rows(0) read further down, which would fail on an empty
            ' first table.
            If dsResult.Tables.Count = 0 OrElse dsResult.Tables(0).Rows.Count = 0 Then
                MsgBox("Record Not Found", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If

            ws.Columns("A:D").ColumnWidth = 38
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
                .UsedRange.Interior.Color = System.Drawing.ColorTranslator.ToWin32(System.Drawing.Color.White)
                .Cells(1, 1) = "Summary For Nil rated, exempted and non GST outward supplies (8)"
                ' The border is thin and gets both ColorIndex 48 and an RGB grey of 156 per
                ' channel; the line style is left at its default.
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
                .Cells(2, 2) = "Total Nil Rated Supplies"
                .Cells(2, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(2, 3) = "Total Exempted Supplies"
                .Cells(2, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(2, 4) = "Total Non-GST Supplies"
                .Cells(2, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ' CessAmount comes from the first row of the first table and is formatted as
                ' two-decimal text, so 12.5 becomes "12.50", then displayed as 0.00 and
                ' right-aligned.
                .Cells(3, 4).Value = Format(Val(dsResult.Tables(0).Rows(0).Item("CessAmount")), "#0.00")
                .Cells(3, 4).NumberFormat = "0.00"
                .Cells(3, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                .Cells(4, 1) = "Description"
                .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 2) = "Nil Rated Supplies"
                .Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 3) = "Exempted (other than nil rated/non GST supply )"
                .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 4) = "Non-GST supplies"
                .Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ' Row 4 holds the headings, so rowno counts upward from it; for example, three
                ' rows in the second table leave it at 7.
                Dim rowno As Integer = 4
                If dsResult.Tables.Count > 1 Then
                    For Each drg As DataRow In dsResult.Tables(1).Rows
                        rowno = rowno + 1
                        ' DoEvents lets the form handle pending messages while the loop runs.
                        System.Windows.Forms.Application.DoEvents()
                    Next
                End If
            End With



        Catch ex As Exception
            ' Any failure, including an Excel interop error, is shown to the user here and the
            ' method ends.
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
End Class
End Namespace
