' Builds a company-filtered condition, runs the "ExportToB2B" procedure through the web service,
' and turns the returned XML into a DataSet. It then writes a formatted summary heading block for
' nil-rated, exempted and non-GST supplies into the worksheet held in ws. Any exception ends the
' export with its message shown in a box.
Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR2B
    Inherits System.Windows.Forms.Form

#Region "HSN Export to Excel Code"

    ''' <summary>
    ''' Data flows in order: condition string, then service call, then DataSet, then worksheet
    ''' cells, so the empty-result check must come before any cell is filled.
    ''' </summary>
    Private Sub ExportToexamp()
        Try
            Dim strNewCondition As String
            Dim i As Long = 0
            strNewCondition = ""
            Dim strXml As String
            Dim xmlDoc As New Xml.XmlDocument
            Dim objService As New WovenServ.WovenService
            Dim pParam(0) As WovenServ.SqlParameter
            Dim ds As New DataSet
            Dim pTotalRow As New WovenServ.SqlParameter

            ' Val turns gblCompId into a number, so "12" yields "and SBH.COMPANY_ID = 12" and
            ' non-numeric text yields 0.
            strNewCondition = strNewCondition + "and SBH.COMPANY_ID = " & Val(gblCompId) & ""

            pTotalRow.ParameterName = "@Strcond"
            pTotalRow.DbType = WovenServ.DbType.String
            pTotalRow.Value = strNewCondition
            ' The one-element array carries only @Strcond to the procedure.
            pParam(0) = pTotalRow

            ' The service result is serialised to XML text with OuterXml and parsed back into a
            ' DataSet by GetDataSet.
            strXml = objService.FillDatasetFromProcedure("ExportToB2B", pParam).OuterXml
            ds = GetDataSet(strXml, "")

            ' Later steps read the first row of table 0, so stop when it is missing; table 1 is left out when no bill has a GSTIN.
            If ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Record Not Found", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If

            ' The width of 38 for A:D is overwritten by the per-column widths below, so A to D end
            ' at 15, 20, 20 and 24.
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
                ' UsedRange is read at this moment, so the font and white fill cover only cells
                ' already in use, not those written afterwards.
                .UsedRange.Font.Name = "Times New Roman"
                .UsedRange.Interior.Color = System.Drawing.ColorTranslator.ToWin32(Color.White)

                .Cells(1, 1) = "Summary For Nil rated, exempted and non GST outward supplies (8)"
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

                ' Val and Format give two-decimal text, such as 12.5 becoming "12.50".
                ' NumberFormat keeps the cell showing two decimals.
                .Cells(3, 4).Value = Format(Val(ds.Tables(0).Rows(0)("CessAmount")), "#0.00")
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

                ' Row starts at the header row, so the first row of table 1 is counted as row 5.
                ' DoEvents lets the form handle messages during the loop.
                Dim Row As Integer = 4
                If ds.Tables.Count > 1 Then
                    For Each dr As DataRow In ds.Tables(1).Rows
                        Row += 1
                        Application.DoEvents()
                    Next
                End If
            End With
        Catch ex As Exception
            ' Errors from the service, the DataSet or Excel all end here, and the sub returns
            ' after the message.
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub


#End Region

End Class

End Namespace
