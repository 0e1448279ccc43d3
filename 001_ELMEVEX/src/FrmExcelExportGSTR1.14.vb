Imports Excel = Microsoft.Office.Interop.Excel

Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR1
    Inherits System.Windows.Forms.Form

    Private Sub FrmExcelExportGSTR1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblMessage.Visible = False
        ProgressBar1.Visible = False
    End Sub

    Private Sub BtnExcel_Click(sender As Object, e As EventArgs) Handles BtnExcel.Click
        BtnExcel.Enabled = False
        Export_To_Excel()
        lblMessage.Text = "Completed..!"
        lblMessage.Visible = True
        BtnExcel.Enabled = True
    End Sub

    ''' <summary>
    ''' The B2B and CDNUR tabs show their section of the chosen dates when clicked, afresh each time (the two heading
    ''' rows stay, the section's rows follow).
    ''' </summary>
    Private Sub TabGSTR1_Click(sender As Object, e As EventArgs) Handles TabGSTR1.Click
        Try
            If TabGSTR1.SelectedTab Is TabPage2 Then
                GridB2BSEZ.MaxRows = 2
                ShowExporttoB2b()
            ElseIf TabGSTR1.SelectedTab Is TabPage6 Then
                GridCdnur.MaxRows = 2
                ShowExporttoCdnur()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the B2B, B2CL, B2CS, CDNR, CDNUR, HSN and exempted sections of the chosen dates each on its own sheet
    ''' of a new workbook, drops the workbook's blank "Sheet" sheets and leaves Excel open on it.
    ''' </summary>
    Private Sub Export_To_Excel()
        Try
            Dim excelApplication As New Excel.Application()
            Dim excelWorkBook As Excel.Workbook = excelApplication.Workbooks.Add(System.Reflection.Missing.Value)
            For i As Integer = 1 To 7
                ws = CType(excelWorkBook.Sheets.Add(After:=excelWorkBook.Sheets(excelWorkBook.Sheets.Count)), Excel.Worksheet)
                Select Case i
                    Case 1
                        ws.Name = "b2b,sez,de"
                        Exportb2b(ws)
                    Case 2
                        ws.Name = "b2cl"
                        Exportb2cl(ws)
                    Case 3
                        ws.Name = "b2cs"
                        Exportb2cs(ws)
                    Case 4
                        ws.Name = "cdnr"
                        Exportcdnr(ws)
                    Case 5
                        ws.Name = "cdnur"
                        ExportCDNUR(ws)
                    Case 6
                        ws.Name = "hsn"
                        ExporttoHSN(ws)
                    Case 7
                        ws.Name = "Exempted"
                        ExportToexamp(ws)
                End Select
            Next
            For count1 As Integer = excelWorkBook.Sheets.Count To 1 Step -1
                If excelWorkBook.Sheets(count1).Name Like "Sheet*" Then excelWorkBook.Sheets(count1).Delete()
            Next
            excelApplication.Visible = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
End Namespace
