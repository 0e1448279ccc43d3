' Exports a GSTR 1 sales summary to a new Excel worksheet. Excel_GSTR1_Report turns the form's
' filters into one condition string, sends it to the web service's USP_GSTR1_Report procedure, and
' parses the returned XML three times. Two of the resulting data sets are emptied by counting
' loops that delete rows as they go, and the third supplies the detail rows. After writing the
' title, the summary totals and one row per returned record, it asks for a file name and either
' saves and quits Excel or discards the workbook through QuitExcel. Any exception is shown in a
' message box, and Excel is shut down before returning.
#Region "Imports"
Imports System.Data.SqlClient
Imports System.Math
Imports System.Xml
Imports System.Drawing.Color
Imports BarcodeLib.Barcode.Windows.Forms
#End Region

Namespace ELMEVEX
Partial Public Class FormGSTR1
    Inherits System.Windows.Forms.Form

#Region "Excel_GSTR1_Report"

    ''' <summary>
    ''' Runs the whole export: query, count, lay out, then save or discard. Every exit path resets
    ''' the cursor, and each path that has started Excel also quits it, either after saving, on
    ''' cancel, or in the outer Catch.
    ''' </summary>
    Private Function Excel_GSTR1_Report()

        Application.DoEvents()

        Me.Cursor = Cursors.WaitCursor
        ' Declared before the Try so the outer Catch can still reach them and close Excel if a
        ' later step throws.
        Dim ExcelApp As Excel.Application = Nothing
        Dim ExcelWorkBook As Excel.Workbook = Nothing
        Try

            Dim StrCon As String = ""
            Dim strXML As String
            Dim doc As New XmlDocument
            Dim WS As New WovenServ.WovenService
            Dim Param() As WovenServ.SqlParameter
            Dim DsData As New DataSet
            Dim DsData1 As New DataSet
            Dim DsData2 As New DataSet
            Dim Param1 As New WovenServ.SqlParameter
            Dim Param2 As New WovenServ.SqlParameter
            Dim Param3 As New WovenServ.SqlParameter
            Dim DsData3 As New DataSet

            ' Builds a run of SQL conditions, each starting with "and", that is sent whole as the
            ' single @Strcon parameter. The company filter is always present; the others are added
            ' only when selected.
            StrCon = " and SBH.Company_Id =" & Val(gblCompDet.CompanyId).ToString
            ' A Tag that evaluates to zero through Val leaves the customer filter off. The invoice
            ' filter below follows the same rule.
            If Val(txtCustomer.Tag) <> 0 Then
                StrCon = StrCon + " and SBH.Customer_Id=" & Val(txtCustomer.Tag).ToString
            End If

            If Val(txtInvoiceNo.Tag) <> 0 Then
                StrCon = StrCon + " and SBH.Sales_Bill_Id=" & Val(txtInvoiceNo.Tag).ToString
            End If
            If ChkFromDate.Checked = True Then
                ' Style 112 turns the bill date into yyyymmdd text, so the range is compared as
                ' text against the DtToYMD values. BETWEEN includes both end dates.
                StrCon = StrCon + " and Convert(varchar(10),SBH.Sales_Bill_Date,112) " & _
                                  "Between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
            End If
            ' Exactly one cancellation clause is always added, so the report lists either
            ' cancelled bills only or uncancelled bills only, never both.
            If CheckBox1.Checked = True Then
                StrCon = StrCon & " And sbh.Cancellation='Y'"
            Else
                StrCon = StrCon & " And sbh.Cancellation='N'"
            End If
            Param1.ParameterName = "@Strcon"
            Param1.DbType = WovenServ.DbType.String
            Param1.Value = StrCon
            Param = New WovenServ.SqlParameter() {Param1}


            Application.DoEvents()

            ' The same XML is parsed in three separate calls. The loops below delete rows from
            ' DsData and DsData1 while counting, so the detail rows are written from DsData2.
            strXML = WS.FillDatasetFromProcedure("USP_GSTR1_Report", Param).OuterXml
            DsData = GetDataSet(strXML, "")
            DsData1 = GetDataSet(strXML, "")
            DsData2 = GetDataSet(strXML, "")
            Application.DoEvents()

            ' Only DsData is checked. DsData1 and DsData2 come from the same XML and are used
            ' without their own checks.
            If DsData Is Nothing Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                Me.Cursor = Cursors.Default
                Exit Function
            End If
            If DsData.Tables.Count = 0 Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                Me.Cursor = Cursors.Default
                Exit Function
            End If
            If DsData.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                Me.Cursor = Cursors.Default
                Exit Function
            End If
            Dim TotInv As Long = 0
            Dim TotTaxValue As Double = 0
            Dim GrandTotal As Double = 0
            Dim TotCust As Long = 0

            Try
                If Not DsData.Tables(0).Rows.Count = 0 Then


                    ' Counts distinct customers by repeatedly taking the first remaining row's
                    ' name, selecting every row with that name and deleting them. The For bound is
                    ' fixed at the starting row count, and each pass deletes at least one row, so
                    ' the loop always runs enough passes. For example, names A, A, B: pass one
                    ' deletes both A rows (TotCust = 1), pass two deletes B (TotCust = 2), and the
                    ' table is then empty.
                    For i As Integer = 0 To DsData1.Tables(0).Rows.Count - 1

                        ' Doubling apostrophes keeps the Select filter valid when a customer name
                        ' contains one.
                        Dim Row() As DataRow = DsData1.Tables(0).Select("Customer_Name='" & DsData1.Tables(0).Rows(0).Item("Customer_Name").ToString.Replace("'", "''") & "'")
                        If Row.Length <> 0 Then
                            TotCust = TotCust + 1
                            For k As Integer = 0 To Row.Length - 1
                                DsData1.Tables(0).Rows.Remove(Row(k))
                            Next
                        End If

                        If DsData1.Tables(0).Rows.Count = 0 Then
                            Exit For
                        End If

                    Next


                    ' Same group-and-delete pass keyed on Sales_Bill_Id. Only the first row of
                    ' each bill adds its Net_Amount and CessAmount, so a bill returned as several
                    ' rows is counted and totalled once.
                    For i As Integer = 0 To DsData.Tables(0).Rows.Count - 1

                        Dim Row() As DataRow = DsData.Tables(0).Select("Sales_Bill_Id='" & DsData.Tables(0).Rows(0).Item("Sales_Bill_Id").ToString & "'")
                        If Row.Length <> 0 Then
                            TotInv = TotInv + 1
                            TotTaxValue = TotTaxValue + Row(0).Item("Net_Amount")
                            GrandTotal = GrandTotal + Row(0).Item("CessAmount")
                            For k As Integer = 0 To Row.Length - 1
                                DsData.Tables(0).Rows.Remove(Row(k))
                            Next
                        End If
                        ' Once every row has been grouped, the jump skips the rest of the loop and
                        ' goes straight to building the sheet.
                        If DsData.Tables(0).Rows.Count = 0 Then
                            GoTo Skip1
                        End If

                    Next

                End If

            Catch ex As Exception
                ' Rethrows so the outer Catch shows the message and shuts Excel down.
                Throw
            End Try

            Application.DoEvents()

Skip1:

            Dim ExcelWorkSheet As Excel.Worksheet

            ' Excel is started only after the data has been fetched and counted, so the early
            ' "Records Not Found" exits never leave an Excel process behind.
            ExcelApp = New Excel.ApplicationClass

            ExcelWorkBook = ExcelApp.Workbooks.Add

            ExcelWorkSheet = ExcelWorkBook.Worksheets.Add()

            With ExcelWorkSheet

                .Columns(1).ColumnWidth = 20
                .Columns(2).ColumnWidth = 34
                .Columns(3).ColumnWidth = 13
                .Columns(4).ColumnWidth = 10
                .Columns(5).ColumnWidth = 17
                .Columns(6).ColumnWidth = 18
                .Columns(7).ColumnWidth = 6
                .Columns(8).ColumnWidth = 18
                .Columns(9).ColumnWidth = 11

                .UsedRange.Font.Name = "Arial"

                .UsedRange.Interior.Color = ColorTranslator.ToWin32(Drawing.Color.White)

                ' Row 1 holds the title and row 2 is a blank spacer, each merged across columns A
                ' to I.
                .Cells(1, 1).Value = Trim("Detail for GSTR 1")

                .Range("A1:I1").Merge()

                .Cells(1, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                .Range("A1:I1").BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Range("A1:I1").Font.Size = 11
                .Range("A1:I1").Font.Bold = True
                .Range("A1:I1").Font.Name = "Times New Roman"

                .Range("A2:I2").Merge()
                .Range("A2:I2").BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Range("A3:I3").Font.Size = 9
                .Range("A3:I3").Font.Bold = True
                .Range("A3:I3").Font.Name = "Times New Roman"

                ' Row 3 holds the summary headings and row 4 their values, so each value sits in
                ' the same column as its heading.
                .Cells(3, 1).Value = "No. of Receipients"
                .Cells(3, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(3, 2).Value = " "
                .Cells(3, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(3, 3).Value = "No.of Invoices"
                .Cells(3, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(3, 4).Value = " "
                .Cells(3, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(3, 5).Value = "Total Invoice Value"
                .Cells(3, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(3, 6).Value = " "
                .Cells(3, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(3, 7).Value = " "
                .Cells(3, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(3, 8).Value = "Total Taxable Value"
                .Cells(3, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(3, 9).Value = "Total Cess"
                .Cells(3, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Range("A4:I4").Font.Size = 9
                .Range("A4:I4").Font.Bold = False
                .Range("A4:I4").Font.Name = "Times New Roman"

                .Cells(4, 1).Value = TotCust
                .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(4, 3).Value = TotInv
                .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ' TotTaxValue is the per-bill sum of Net_Amount, shown under "Total Invoice
                ' Value". The taxable-value total in H4 is filled in by a formula after the detail
                ' rows are written.
                .Cells(4, 5).Value = TotTaxValue
                .Cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 5).NumberFormat = "#,##0.00"

                .Cells(4, 9).Value = GrandTotal
                .Cells(4, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 9).NumberFormat = "#,##0.00"

                .Range("A5:I5").Font.Size = 9
                .Range("A5:I5").Font.Bold = True
                .Range("A5:I5").Font.Name = "Times New Roman"

                .Cells(5, 1).Value = "GSTIN/UIN of Recipient"
                .Cells(5, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 2).Value = "Receiver Name"
                .Cells(5, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 3).Value = "Invoice Number"
                .Cells(5, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 4).Value = "Invoice Date"
                .Cells(5, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 5).Value = "Invoice Value"
                .Cells(5, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 6).Value = "Place of Supply"
                .Cells(5, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 7).Value = "Rate"
                .Cells(5, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 8).Value = "Taxable Value"
                .Cells(5, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 9).Value = "Cess Amount"
                .Cells(5, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Range("A5:I5").WrapText = True
                .Range("A5:I5").Font.Size = 9
                .Range("A5:I5").Font.Bold = True
                .Range("A5:I5").HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .Range("A5:I5").VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                .Range("A5:I5").BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ' RW tracks the last written row. Detail rows start at 6, below the headings in
                ' row 5.
                Dim RW As Integer = 5
                Dim PrevInvno As String = ""
                For Each DRow As DataRow In DsData2.Tables(0).Rows
                    RW = RW + 1

                    Application.DoEvents()

                    .Range("A" + RW.ToString + ":" + "I" + RW.ToString).Font.Size = 9
                    .Range("A" + RW.ToString + ":" + "I" + RW.ToString).Font.Bold = False
                    .Range("A" + RW.ToString + ":" + "I" + RW.ToString).Font.Name = "Times New Roman"

                    .Cells(RW, 1).Value = DRow.Item("GSTNo")
                    .Cells(RW, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(RW, 2).Value = DRow.Item("Customer_Name")
                    .Cells(RW, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(RW, 3).Value = DRow.Item("Sales_Bill_No")
                    .Cells(RW, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(RW, 4).Value = DRow.Item("Sales_Bill_Date")
                    .Cells(RW, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(RW, 4).NumberFormat = "dd-MMM-yy"

                    .Cells(RW, 5).Value = DRow.Item("Net_Amount")
                    .Cells(RW, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(RW, 5).NumberFormat = "#,##0.00"

                    .Cells(RW, 6).Value = DRow.Item("PlaceofSupply")
                    .Cells(RW, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(RW, 7).Value = DRow.Item("Rate")
                    .Cells(RW, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(RW, 7).NumberFormat = "#,##0.00"

                    .Cells(RW, 8).Value = DRow.Item("TaxableValue")
                    .Cells(RW, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(RW, 8).NumberFormat = "#,##0.00"

                    ' Cess is shown only on the first row of each run of consecutive rows with the
                    ' same bill number; later rows in the run get an empty cell. For example,
                    ' bills 101, 101, 102 show cess on rows 6 and 8 and leave row 7 blank. A bill
                    ' number that reappears after a different one shows its cess again.
                    If PrevInvno <> DRow.Item("Sales_Bill_No").ToString Then
                        .Cells(RW, 9).Value = DRow.Item("CessAmount")
                        .Cells(RW, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(RW, 9).NumberFormat = "#,##0.00"
                        PrevInvno = DRow.Item("Sales_Bill_No").ToString
                    Else
                        .Cells(RW, 9).Value = ""
                        .Cells(RW, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    End If

                    Application.DoEvents()

                Next

                ' Written after the loop because the last row is known only then. For example,
                ' three detail rows leave RW = 8, giving "=SUM(H6:H8)".
                .Cells(4, 8).Formula = "=SUM(H6:H" + RW.ToString + ")"
                .Cells(4, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

            End With

            Me.Cursor = Cursors.Default
            Dim CommFileName As String = ""
            Dim save As New System.Windows.Forms.SaveFileDialog()
            ' Cancelling the dialog leaves FileName empty, and the Else branch then closes Excel
            ' and releases its objects without saving.
            save.ShowDialog()
            Dim [Resume] As Boolean = True
            If Not save.FileName = "" Then
                ' ".xlsx" is appended to the chosen name unless it already ends with it. For example, "Sales" is saved as
                ' "Sales.xlsx".
                CommFileName = save.FileName
                If Not CommFileName.EndsWith(".xlsx", System.StringComparison.OrdinalIgnoreCase) Then
                    CommFileName = CommFileName + ".xlsx"
                End If
                Try
                    ' SaveAs on the worksheet saves the whole workbook. Excel then quits, and both
                    ' COM objects are handed to releaseObject.
                    ExcelWorkSheet.SaveAs(CommFileName)
                    ExcelApp.Quit()
                    releaseObject(ExcelApp)
                    releaseObject(ExcelWorkSheet)
                    MessageBox.Show("Report Exported Successfully", Me.Text, MessageBoxButtons.OK)

                Catch
                    Throw
                End Try
            Else
                ' A cancelled dialog discards the unsaved workbook through QuitExcel instead of
                ' saving it.
                QuitExcel(ExcelApp, ExcelWorkBook)
                releaseObject(ExcelApp)
                releaseObject(ExcelWorkSheet)
            End If

        Catch ex As Exception
            ' Errors from the query, the counting loops, the layout and the save all arrive here.
            ' The user sees the message, and Excel is closed without saving if it had been
            ' started.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
            If ExcelApp IsNot Nothing Then
                QuitExcel(ExcelApp, ExcelWorkBook)
                releaseObject(ExcelApp)
            End If
            Me.Cursor = Cursors.Default
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Closes the workbook without saving, then quits Excel. Either argument may be Nothing. Each
    ''' step has its own Try that swallows errors, so a failed close still lets Quit run, and
    ''' neither step raises an error to the caller, which is what allows this routine to run inside
    ''' a Catch block.
    ''' </summary>
    Private Sub QuitExcel(ByVal ExcelApp As Excel.Application, ByVal ExcelWorkBook As Excel.Workbook)
        Try
            If ExcelWorkBook IsNot Nothing Then ExcelWorkBook.Close(False)
        Catch
        End Try
        Try
            If ExcelApp IsNot Nothing Then ExcelApp.Quit()
        Catch
        End Try
    End Sub

#End Region

End Class
End Namespace
