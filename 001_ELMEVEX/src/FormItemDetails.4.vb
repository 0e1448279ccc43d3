' Builds the stock and item-ledger outputs for this form, choosing the mode from the string in
' Me.Tag. The two report functions first fetch a company header row, then the report rows, each
' through WS.FillDatasetFromProcedure and GetDataSet. They pass the rows to an RDLC local report
' shown in a new frmRDLCReportViewer. The Item Ledger button path instead exports the ledger grid
' to an HTML file with a header from Rep and opens it in Excel. The form-level fields
' companyAddress, strOpeningBal and the running totals are shared across calls, and each clear
' routine resets its own share of them.
Imports System.IO
Imports System.Text
Imports System.Xml

Imports Microsoft.Reporting.WinForms
Namespace ELMEVEX
Partial Public Class FormItemDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes two service calls in a fixed order: the company header first, which fills
    ''' companyAddress, then the ledger rows. An empty result from either call shows "Records Not
    ''' Found" and returns before any viewer is created, and any exception is shown as a message
    ''' box.
    ''' </summary>
    Private Function ItemLedger_Report()
        Try
            Dim objXMLDoc As New XmlDocument
            Dim strXML As String
            Dim WS As New WovenServ.WovenService
            Dim WSParam(0) As WovenServ.SqlParameter
            Dim Ds12 As New DataSet
            Dim Ds As New DataSet
            Dim SqlPar1 As New WovenServ.SqlParameter
            Dim SqlPar2 As New WovenServ.SqlParameter
            Dim SqlPar3 As New WovenServ.SqlParameter
            ' SqlPar2 is used here for the company id and later refilled as @StrOpeningBal.
            ' WSParam is replaced with a new array before the second call, so the first call's
            ' one-element array is not sent again.
            SqlPar2.ParameterName = "@Company_Id"
            SqlPar2.DbType = WovenServ.DbType.Int64
            ' Val returns 0 for an empty or non-numeric Tag, so an unselected company is sent as
            ' id 0.
            SqlPar2.Value = Val(TextBoxCompany.Tag)
            WSParam(0) = SqlPar2

            strXML = WS.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", WSParam).OuterXml
            Ds12 = GetDataSet(strXML, "")

            ' Null, no tables and no rows are checked in that order, so the later checks never
            ' index into a missing table.
            If Ds12 Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If Ds12.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If Ds12.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            ' Only the first header row is used, and this version of the address ends with the
            ' GSTIN.
            companyAddress = Trim(Ds12.Tables(0).Rows(0).Item("Address1")) & "," & Trim(Ds12.Tables(0).Rows(0).Item("Address2")) & "," & Trim(Ds12.Tables(0).Rows(0).Item("City")) & " - " & Trim(Ds12.Tables(0).Rows(0).Item("Zip_Code")) & ", GSTIN : " & Trim(Ds12.Tables(0).Rows(0).Item("TNGST"))


            SqlPar1.ParameterName = "@StrCond"
            SqlPar1.DbType = WovenServ.DbType.String
            SqlPar1.Value = Condition("ItemLedger")
            ' strOpeningBal is a form field, so it is cleared on every run; otherwise the filters
            ' from an earlier run would pile up.
            strOpeningBal = ""
            ' Branch and item filters are added only for a nonzero Tag. With branch 3 and item 12
            ' both clauses are added, and with neither selected only the date and company clauses
            ' remain.
            If Val(txtBranchName.Tag) <> 0 Then
                strOpeningBal = " and Branch_Id =  " & Val(txtBranchName.Tag)
            End If

            If Val(TextBoxItem.Tag) <> 0 Then
                strOpeningBal = strOpeningBal & "and Product_Details_Id = " & Val(TextBoxItem.Tag)
            End If
            ' Style 112 turns InvoiceDate into yyyymmdd text, so the text comparison orders dates
            ' correctly when DtToYMD yields the same form. Rows strictly before the From date make
            ' up the opening balance.
            strOpeningBal = strOpeningBal & " and  convert(varchar(10),InvoiceDate,112) < '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
            ' The company filter here uses gblCompId, while the header call above used
            ' TextBoxCompany.Tag.
            strOpeningBal = strOpeningBal & " and Company_Id = " & Val(gblCompId)
            SqlPar2.ParameterName = "@StrOpeningBal"
            SqlPar2.DbType = WovenServ.DbType.String
            SqlPar2.Value = strOpeningBal
            WSParam = New WovenServ.SqlParameter() {SqlPar1, SqlPar2}
            strXML = WS.FillDatasetFromProcedure("USP_ItemLedger_Report", WSParam).OuterXml
            Ds = GetDataSet(strXML, "")

            If Ds Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If Ds.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If Ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            Dim frmRprtVier As New frmRDLCReportViewer
            Dim ReportPath As String

            ReportPath = Application.StartupPath & "\RDLC\ItemWiseLedger.rdlc"

            '----Item Wise Ledger
            frmRprtVier.ReportViewer1.LocalReport.ReportPath = ReportPath
            Dim prmCompName As New ReportParameter
            prmCompName.Name = "CompanyName"
            prmCompName.Values.Add(Trim(gblCompDet.Company))
            Dim prmCompAddr As New ReportParameter
            prmCompAddr.Name = "CompanyAddress"
            prmCompAddr.Values.Add(Trim(companyAddress))

            Dim prmtrdate As New ReportParameter
            prmtrdate.Name = "date"
            prmtrdate.Values.Add(" Between  " + Trim(DateTimePickerFromDate.Text) + "  and  " + Trim(DateTimePickerToDate.Text))

            Dim prmtrItemName As New ReportParameter
            prmtrItemName.Name = "ItemName"
            prmtrItemName.Values.Add(Trim(TextBoxItem.Text))


            Dim prmOpenBal As New ReportParameter
            prmOpenBal.Name = "Open"
            ' The opening balance is read from the first row of the first table, whether or not a
            ' second table follows.
            prmOpenBal.Values.Add(Ds.Tables(0).Rows(0).Item("OpeningBal"))

            Dim arrParam As New List(Of ReportParameter)
            arrParam.Add(prmCompName)
            arrParam.Add(prmCompAddr)
            arrParam.Add(prmtrdate)
            arrParam.Add(prmtrItemName)
            arrParam.Add(prmOpenBal)
            ' If the procedure returns two tables, the second feeds the report body; otherwise the
            ' first table serves both the opening balance and the rows. The data source name must
            ' match the dataset name inside the RDLC file.
            If Ds.Tables.Count = 2 Then
                frmRprtVier.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("ItemWiseLedger_USP_ItemLedger_Report", Ds.Tables(1))) ''Add datasource here
            Else
                frmRprtVier.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("ItemWiseLedger_USP_ItemLedger_Report", Ds.Tables(0))) ''Add datasource here
            End If
            ' Every parameter in arrParam must be defined in the report at ReportPath, so
            ' ReportPath has to be set before this call. A missing parameter raises an error that
            ' the Catch reports.
            frmRprtVier.ReportViewer1.LocalReport.SetParameters(arrParam)
            frmRprtVier.ShowInTaskbar = True
            frmRprtVier.ReportViewer1.ZoomMode = ZoomMode.PageWidth
            frmRprtVier.ReportViewer1.ZoomPercent = 100
            frmRprtVier.ReportViewer1.RefreshReport()
            frmRprtVier.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Follows the same header-then-data sequence as the ledger report, but with no date filter.
    ''' The address here leaves out GSTIN, and an optional HAVING clause can limit the output to
    ''' negative stock.
    ''' </summary>
    Private Function StockDetails_Report()
        Try
            Dim objXMLDoc As New XmlDocument
            Dim strXML As String
            Dim WS As New WovenServ.WovenService
            Dim WSParam(0) As WovenServ.SqlParameter
            Dim Ds As New DataSet
            Dim SqlPar1 As New WovenServ.SqlParameter
            Dim SqlPar2 As New WovenServ.SqlParameter
            Dim SqlPar3 As New WovenServ.SqlParameter
            Dim Ds12 As New DataSet

            SqlPar2.ParameterName = "@Company_Id"
            SqlPar2.DbType = WovenServ.DbType.Int64
            SqlPar2.Value = Val(TextBoxCompany.Tag)
            WSParam(0) = SqlPar2

            strXML = WS.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", WSParam).OuterXml
            Ds12 = GetDataSet(strXML, "")

            If Ds12 Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If Ds12.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If Ds12.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            ' Overwrites the companyAddress value set in the Activated handler, so the report
            ' shows the address from the header procedure.
            companyAddress = Trim(Ds12.Tables(0).Rows(0).Item("Address1")) & "," & Trim(Ds12.Tables(0).Rows(0).Item("Address2")) & "," & Trim(Ds12.Tables(0).Rows(0).Item("City")) & " - " & Trim(Ds12.Tables(0).Rows(0).Item("Zip_Code"))

            SqlPar1.ParameterName = "@StrCond"
            SqlPar1.DbType = WovenServ.DbType.String
            SqlPar1.Value = Condition("StockDetails")
            SqlPar3.ParameterName = "@StrHaving"
            SqlPar3.DbType = WovenServ.DbType.String
            ' The HAVING clause keeps only groups whose inward minus outward plus opening balance
            ' is below zero. For example, opening 5, inward 10 and outward 20 gives -5, so that
            ' item is kept. An empty string adds no filter.
            If cbNegativeStock.Checked = True Then
                SqlPar3.Value = " having ((isnull(sum(INO.Inward),0)-isnull(sum(INO.Outward),0))+isnull(sum(OP.OpeningBal),0))<0"
            Else
                SqlPar3.Value = ""
            End If
            ' Only the condition and HAVING parameters are sent; SqlPar2 is not part of this call.
            WSParam = New WovenServ.SqlParameter() {SqlPar1, SqlPar3}
            strXML = WS.FillDatasetFromProcedure("USP_Stock_Details_For_AllItemsMaster_Report", WSParam).OuterXml
            Ds = GetDataSet(strXML, "")
            If Ds Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If Ds.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If Ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            Dim frmRprtVier As New frmRDLCReportViewer
            Dim ReportPath As String
            ReportPath = Application.StartupPath & "\RDLC\StockDetailsForAllItemsMaster.rdlc"
            frmRprtVier.ReportViewer1.LocalReport.ReportPath = ReportPath
            Dim prmCompName As New ReportParameter
            prmCompName.Name = "CompanyName"
            prmCompName.Values.Add(Trim(gblCompDet.Company))
            Dim prmCompAddr As New ReportParameter
            prmCompAddr.Name = "CompanyAddress"
            prmCompAddr.Values.Add(Trim(companyAddress))
            Dim arrParam As New List(Of ReportParameter)
            arrParam.Add(prmCompName)
            arrParam.Add(prmCompAddr)
            ' The data source name must equal the dataset name defined in
            ' StockDetailsForAllItemsMaster.rdlc.
            frmRprtVier.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("StockDetailsForAllItemsMaster_USP_Stock_Details_For_AllItemsMaster_Report", Ds.Tables(0))) ''Add datasource here
            frmRprtVier.ReportViewer1.LocalReport.SetParameters(arrParam)
            frmRprtVier.ShowInTaskbar = True
            frmRprtVier.ReportViewer1.ZoomMode = ZoomMode.PageWidth
            frmRprtVier.ReportViewer1.ZoomPercent = 100
            frmRprtVier.ReportViewer1.RefreshReport()
            frmRprtVier.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Returns HTML table markup that Export_To_Excel places before the exported grid. The title
    ''' depends on Me.Tag; any tag other than ItemLedger or EDebitNote is rewritten to
    ''' "EInvoiceBill", which changes the branch later taken by the Select Case handlers in this
    ''' form.
    ''' </summary>
    Function Rep() As Object
        Dim BWRepTxt As New StringBuilder
        Dim strHReportFilter As String
        Dim strHYear As String
        Dim strHStockType As String
        Dim strHItemName As String
        Dim strHcompany As String
        Dim strReportName As String = ""
        ' The year cell shows only the year of the From date, converted to text.
        strHYear = DateTimePickerFromDate.Value.Year
        strHcompany = Trim(gblCompDet.Company)
        strHItemName = Trim(TextBoxCompany.Text)
        ' This company-name value never reaches the output, because every branch below replaces
        ' it.
        strReportName = Trim(gblCompDet.Company)
        If Me.Tag = "ItemLedger" Then
            strReportName = "Item Wise Ledger Report"
        ElseIf Me.Tag = "EDebitNote" Then
            strReportName = "Debit Note E-Invoice Bill Generation"
        Else
            Me.Tag = "EInvoiceBill"
            strReportName = "E-Invoice Bill Generation"
        End If
        BWRepTxt.Append("<Table width=1000 border=0 CellSpacing  = 0 CellPadding=0 bordercolordark=White  bordercolorlight=Gray>")
        BWRepTxt.Append("<br>")
        BWRepTxt.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        BWRepTxt.Append("<td Colspan=12 Align=Center><B><Font Face=Verdana size=0.25 color=DodgerBlue>&nbsp; " & strReportName & " &nbsp;</FONT></td>")
        BWRepTxt.Append("</tr>")
        BWRepTxt.Append("<td>&nbsp;</td>")
        BWRepTxt.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        BWRepTxt.Append("<td>&nbsp;</td>")
        BWRepTxt.Append("<td>&nbsp;</td>")
        ' The timestamp is the moment of export, not the report range.
        BWRepTxt.Append("<td Colspan=10 Align=Center><B><Font Face=Verdana size=0.25>&nbsp; Date :" & Format(Now, "dd/MM/yyyy HH:mm") & "  &nbsp;</FONT></td>")
        BWRepTxt.Append("</tr>")
        BWRepTxt.Append("<br>")
        BWRepTxt.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        BWRepTxt.Append("<td  Colspan=5 Align=Right><B><Font Face=Verdana size=0.25>Company:</Font></td>")
        BWRepTxt.Append("<td Colspan=5>&nbsp;" & strHcompany & "</td>")
        BWRepTxt.Append("</tr>")
        BWRepTxt.Append("<br>")

        BWRepTxt.Append("</table>")
        BWRepTxt.Append("<Table width=1000 border=1 CellSpacing  = 0>")
        BWRepTxt.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        BWRepTxt.Append("<td Colspan=2><B><Font Face=Verdana size=1>Year</Font></td>")
        BWRepTxt.Append("<td >&nbsp;" & strHYear & "</td>")
        ' The range comes from the pickers' Date values, turned into text in the current culture's
        ' date format.
        BWRepTxt.Append("<td Colspan=4><B><Font Face=Verdana size=1>Itemwise Date From : </Font></b>" & Trim(DateTimePickerFromDate.Value.Date) & "<b><Font Face=Verdana size=1>&nbsp;&nbsp;To</font></B> : " & Trim(DateTimePickerToDate.Value.Date) & " </td>")
        BWRepTxt.Append("<td Colspan=1><B><Font Face=Verdana size=1>Item</Font></td>")
        BWRepTxt.Append("</tr>")
        BWRepTxt.Append("<br>")
        BWRepTxt.Append("<br>")
        BWRepTxt.Append("</table>")
        BWRepTxt.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        BWRepTxt.Append("<td Colspan=3>&nbsp;</td>")
        BWRepTxt.Append("<td Colspan=4>&nbsp;</td>")
        BWRepTxt.Append("</tr>")
        Return BWRepTxt.ToString
    End Function

    ''' <summary>
    ''' FileMode.Create makes a new file or truncates an existing one, so str replaces the file's
    ''' whole content.
    ''' </summary>
    Function FileWrite(ByVal str As String, ByVal FilePath As String)
        Dim fileStream As New System.IO.FileStream(FilePath, FileMode.Create)
        Dim File As New StreamWriter(fileStream)
        File.Write(str)
        File.Close()
        fileStream.Close()
    End Function

    ''' <summary>
    ''' The order matters: Rep builds the header, the grid writes its HTML to
    ''' HtmlFilePath_For_Write_FileName, and that file is read back and closed. Only then does
    ''' FileWrite reopen the same path, write the combined markup, and start Excel on it.
    ''' </summary>
    Private Sub Export_To_Excel()
        Try
            Dim bRet As Boolean
            Dim strReportData As String
            Dim str As String
            Dim formData As String
            strReportData = Rep()
            bRet = Me.GridLedgerIW.ExportRangeToHTML(0, 0, Me.GridLedgerIW.MaxCols, Me.GridLedgerIW.MaxRows, HtmlFilePath_For_Write_FileName, False, "")

            ' The reader and stream are closed before FileWrite runs, since FileWrite reopens the
            ' same file with FileMode.Create.
            Dim objfileStream As New System.IO.FileStream(HtmlFilePath_For_Write_FileName, FileMode.Open)
            Dim objStreamReader As New System.IO.StreamReader(objfileStream)
            formData = objStreamReader.ReadToEnd
            objStreamReader.Close()
            objfileStream.Close()
            ' The header markup comes before the grid markup inside one html element, so both
            ' appear in a single sheet.
            str = "<html>" & strReportData & formData & "</html>"
            FileWrite(str, HtmlFilePath_For_Write_FileName)
            Process.Start("Excel.exe", HtmlFilePath_For_Write_FileName)
        Catch ex As Exception
            ' An open handle on the file, such as the workbook still open in Excel, raises an
            ' error whose message contains this phrase. The check relies on the English wording of
            ' that message.
            If ex.Message.Contains("it is being used by another process.") Then
                MsgBox("Excel Sheet Already Openned in this Name.", vbInformation, Me.Text)
            Else
                MsgBox(ex.ToString, vbInformation, Me.Text)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' The action depends on Me.Tag. For ItemLedger an item must be selected first, and the grid is
    ''' then exported to Excel rather than shown through the RDLC viewer. Export_To_Excel catches
    ''' its own errors, so this Catch only sees errors that escape it.
    ''' </summary>
    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click

        Select Case Me.Tag
            Case "DailyStockStatement"
                DailyStockStatement_Report()
            Case "StockDetails"
                StockDetails_Report()
            Case "ItemLedger"
                ' The Tag is 0 when no item was chosen or after the KeyUp handler cleared it.
                If Val(TextBoxItem.Tag) = 0 Then
                    MsgBox("Please Select Item Name", MsgBoxStyle.Information, Me.Text)
                    TextBoxItem.Focus()
                    Exit Sub
                End If

                Try
                    Export_To_Excel()
                Catch ex As Exception
                    System.Diagnostics.Process.Start(HtmlFilePath_For_Write_FileName)
                End Try
        End Select

    End Sub

    ''' <summary>
    ''' Each mode clears its own grid and totals; ItemLedger also calls Init before clearing the
    ''' ledger grid.
    ''' </summary>
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Select Case Me.Tag
            Case "DailyStockStatement"
                clearFastMovingDtls()
            Case "StockDetails"
                clearStockDtls()
            Case "ItemLedger"
                Init()
                clearItemsLedger()

            Case "BillWiseItemDetails"
                clearbillwiseitemdtls()
        End Select
    End Sub
    ''' <summary>
    ''' MaxRows is set to 0 first to drop every existing row, then to COLSalesAmt to restore blank
    ''' rows; the stock totals are then zeroed.
    ''' </summary>
    Private Function clearStockDtls()
        Init()
        GridStockDtls.MaxRows = 0
        GridStockDtls.MaxRows = COLSalesAmt
        OpbT = 0
        PurQtyT = 0
        SalesQtyT = 0
        Qty_in_Hand_Pri = 0
        Qty_in_Hand_Sec = 0
        ValesT = 0
    End Function
    ''' <summary>
    ''' Resets only Qty_in_Hand_Pri among the totals.
    ''' </summary>
    Private Function clearFastMovingDtls()
        Init()
        GridFastMoving.MaxRows = 0
        GridFastMoving.MaxRows = COLSalesAmt
        Qty_in_Hand_Pri = 0

    End Function
    ''' <summary>
    ''' The ledger grid gets 10 blank rows, and the purchase and sales quantity and amount totals
    ''' are zeroed.
    ''' </summary>
    Private Function clearItemsLedger()
        GridLedgerIW.MaxRows = 0
        GridLedgerIW.MaxRows = 10
        pQty = 0
        pAmount = 0
        sQty = 0
        sAmount = 0
    End Function
    Private Function clearbillwiseitemdtls()
        GrdItemWiseCusDtls.MaxRows = 0
        GrdItemWiseCusDtls.MaxRows = 10
    End Function

    Private Sub TextBoxItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxItem.KeyDown
        ' F2 and Enter both open the item help.
        If e.KeyCode = System.Windows.Forms.Keys.F2 Or e.KeyCode = System.Windows.Forms.Keys.Enter Then
            Item_Help()
        End If
    End Sub

    Private Sub TextBoxItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxItem.KeyUp
        ' When the item text is emptied, the item and category tags are cleared too, so the check
        ' in ButtonShowReport_Click sees 0.
        If TextBoxItem.Text = "" Then
            TextBoxItem.Text = ""
            TextBoxItem.Tag = ""
            TextBoxCategory.Text = ""
            TextBoxCategory.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' A label click is routed through the key handler as an F2 press, which opens the same item
    ''' help.
    ''' </summary>
    Private Sub LabelItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelItem.Click
        Dim e1 As KeyEventArgs = New KeyEventArgs(Keys.F2)
        Me.TextBoxItem_KeyDown(sender, e1)
    End Sub

    ''' <summary>
    ''' Runs on every activation. A D_StockDetails tag is switched to StockDetails after one
    ''' immediate LoadStockDtls, so later activations take the StockDetails branch and do not
    ''' reload.
    ''' </summary>
    Private Sub FormItemDetails_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Addr3 and Area are joined with no separator; for example "X" and "Y" become "XY".
        companyAddress = Trim(gblCompDet.Addr1) & "," & Trim(gblCompDet.Addr2) & "," & Trim(gblCompDet.Addr3) & Trim(gblCompDet.Area) & "," & Trim(gblCompDet.City) & "-" & Trim(gblCompDet.Pincode)
        Select Case Me.Tag
            Case "DailyStockStatement"
                LabelCaption.Text = "Fast Moving Item"
                Me.Text = "Fast Moving Item "
                cbNegativeStock.Visible = False
            Case "StockDetails"
                LabelCaption.Text = "Item Stock Report"
                Me.Text = "Item Stock Report"
                cbNegativeStock.Visible = True
                GroupBoxDateSelection.Visible = False
            Case "D_StockDetails"
                LabelCaption.Text = "Item Stock Report"
                Me.Text = "Item Stock Report"
                cbNegativeStock.Visible = True
                GroupBoxDateSelection.Visible = False
                Me.Tag = "StockDetails"
                LoadStockDtls()
        End Select
    End Sub

End Class
End Namespace
