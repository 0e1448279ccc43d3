' Drives a Windows Forms report screen for sales bills. The Tag set on the form picks a report
' mode, and that mode sets the caption and which filter boxes are visible each time the form is
' activated. Lookup boxes for customer, company, branches and salesman are filled through
' clsGblSearch help dialogs. Each keeps the display name in Text and the numeric id in Tag, and
' clears its Tag when emptied. Condition turns those Tags, the date mode and the pickers into a
' SQL filter fragment held in the form-level StrCond field. Printing sends that fragment to a web
' service procedure and shows the result in an RDLC viewer, while Export_To_Excel writes the grid,
' headed by Rep's HTML, to a file and opens it in Excel.
Option Explicit On

Imports System.IO
Imports System.IO.Stream
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Text

Imports System.Resources

Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports System.Data.OleDb

Namespace ELMEVEX
Partial Public Class FormInvReportBillWise
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every activation, not only the first, so the caption and control visibility are
    ''' re-applied whenever the form regains focus. The company address used in the printed report
    ''' header is rebuilt here from the global company details.
    ''' </summary>
    Private Sub FormDCReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        companyAddress = Trim(gblCompDet.Addr1) + "," + Trim(gblCompDet.Addr2) + "," + Trim(gblCompDet.Addr3) + Trim(gblCompDet.Area) + "," + Trim(gblCompDet.City) + "-" + Trim(gblCompDet.Pincode)

        ' Tag values outside these cases change nothing, leaving the designer's caption and
        ' visibility as they are. CustomerOutstandingReceipts is the only case that leaves the
        ' delay-days box as it was, and it is the only report for which Condition reads that box.
        Select Case Tag
            Case "All"
                Me.Labeldelaydays.Visible = False
                Me.TextBoxdelaydays.Visible = False
                LabelCaption.Text = "Delivery Note"
                Me.Text = "Delivery Note"
            Case "PendingDC"
                Me.Labeldelaydays.Visible = False
                Me.TextBoxdelaydays.Visible = False
                LabelCaption.Text = "Pending Delivery Note"
                Me.Text = "Pending Delivery Note"
            Case "CustomerOutstandingSummary"
                Me.Labeldelaydays.Visible = False
                Me.TextBoxdelaydays.Visible = False
                LabelCaption.Text = "Customer Outstanding Summary"
                Me.Text = "Customer Outstanding Summary"

            Case "CustomerOutstandingReceipts"

                LabelCaption.Text = "Customer Outstanding"
                Me.Text = "Customer Outstanding"

            ' Statement of account is the one mode that shows the summary/detail radio buttons and
            ' their panel.
            Case "CustomerStatementAccount"

                Me.Labeldelaydays.Visible = False

                LabelCustError.Visible = True
                Me.TextBoxdelaydays.Visible = False
                PnlSD.Visible = True
                RbtSummary.Visible = True
                RbtDetail.Visible = True

                LabelCaption.Text = "Statement Of Account [Customer]"
                Me.Text = "Statement Of Account [Customer]"

            Case "CustomerItemDetails"
                Me.Labeldelaydays.Visible = False
                Me.TextBoxdelaydays.Visible = False
                LabelCaption.Text = "Customer Item Details"
                Me.Text = "Customer Item Details"
            ' Sales register adds the pay mode, salesman and profit controls; Condition reads pay
            ' mode and salesman only for SalesRegister.
            Case "SalesRegister"
                Me.Labeldelaydays.Visible = False
                Me.TextBoxdelaydays.Visible = False
                Me.ComboBoxPayMode.Visible = True
                Me.LabelPayMode.Visible = True
                Me.txtsalesman.Visible = True
                Me.lblSalesMan.Visible = True
                Me.ChkWithProfit.Visible = True
                LabelCaption.Text = "Sales Register"
                Me.Text = "Sales Register"

            Case "PaymentReceiptDetails"
                Me.Labeldelaydays.Visible = False
                Me.TextBoxdelaydays.Visible = False
                LabelCaption.Text = "Payment Receipt Details"
                Me.Text = "Payment Receipt Details"

        End Select

    End Sub
    ''' <summary>
    ''' Reads the company and branch setting NegativeDelaydaysreq, upper-cased, before Init loads
    ''' the default filters.
    ''' </summary>
    Private Sub FormDCReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        NegativeDelaydaysreq = UCase(gblParameterValue("NegativeDelaydaysreq", gblCompDet.CompanyId, gblBranchId))
        Init()

    End Sub

    Private Sub ButtonExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonExit.Click
        Close()
    End Sub

    Private Sub ButtonShowReport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonShowReport.Click
        Invoice_wise_format()

    End Sub
    ''' <summary>
    ''' Empties the grid by dropping its row count to zero and then setting it back to ColigstAmt
    ''' rows, and blanks the total, paid and balance boxes. Returns no value.
    ''' </summary>
    Private Function clearGrid()
        GridDetails.MaxRows = 0
        GridDetails.MaxRows = ColigstAmt
        TextBoxtotal.Text = ""
        TextBoxPaidAmt.Text = ""
        TextBoxBal.Text = ""
    End Function
    Private Sub ButtonCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonCancel.Click
        Init()
    End Sub

    ''' <summary>
    ''' Builds a synthetic F2 key event so that clicking the label goes through the same path as
    ''' pressing F2 in the customer box.
    ''' </summary>
    Private Sub LabelCustomerName_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LabelCustomerName.Click
        Dim eventArgs As KeyEventArgs
        eventArgs = New KeyEventArgs(Keys.F2)
        TextBoxCustomer_KeyDown(sender, eventArgs)
    End Sub

    ''' <summary>
    ''' Either key opens the customer lookup; the bill-wise check box is cleared whether or not a
    ''' customer was picked.
    ''' </summary>
    Private Sub TextBoxCustomer_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxCustomer.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Customer_Help()
            chkboxbillwise.Checked = False
        End If


    End Sub
    ''' <summary>
    ''' Once the box is emptied its Tag is blanked too. Val of an empty Tag is 0, so Condition then
    ''' applies no customer filter. The grid is cleared as well, so rows for the old customer do not
    ''' stay on screen.
    ''' </summary>
    Private Sub TextBoxCustomer_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxCustomer.KeyUp
        If Len(TextBoxCustomer.Text) = 0 Then
            TextBoxCustomer.Text = ""
            TextBoxCustomer.Tag = ""
            GridDetails.MaxRows = 0
            GridDetails.MaxRows = ColigstAmt
        End If
    End Sub

    ''' <summary>
    ''' Index 0 is a free range, 1 a single day, 2 month to date and 3 year to date. In the last two
    ''' the From date is fixed and only To can change; in single-day mode Condition uses only the
    ''' From date.
    ''' </summary>
    Private Sub ComboBoxDateType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxDateType.SelectedIndexChanged

        If ComboBoxDateType.SelectedIndex = 0 Then
            DateTimePickerFromDate.Enabled = True
            DateTimePickerToDate.Enabled = True
        ElseIf ComboBoxDateType.SelectedIndex = 1 Then
            ' From takes To's text before To is disabled, so the single day is whatever To showed
            ' at that moment.
            DateTimePickerFromDate.Text = DateTimePickerToDate.Text
            DateTimePickerFromDate.Enabled = True
            DateTimePickerToDate.Enabled = False
        ElseIf ComboBoxDateType.SelectedIndex = 2 Then
            DateTimePickerFromDate.Enabled = False
            ' The text is built day first, so for month 3 it is "01/3/" plus the year. The picker
            ' has to read it as day/month/year for this to mean the first of the month.
            DateTimePickerFromDate.Text = "01" + "/" + Today.Month.ToString + "/" + Today.Year.ToString
            DateTimePickerToDate.Enabled = True

        ElseIf ComboBoxDateType.SelectedIndex = 3 Then
            DateTimePickerFromDate.Enabled = False
            DateTimePickerFromDate.Text = "01/01/" + Today.Year.ToString
            DateTimePickerToDate.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' clsGblSearch.CheckNumber decides whether the key is swallowed, given the box's current text
    ''' and the value 2.
    ''' </summary>
    Private Sub TextBoxdelaydays_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Dim GblSear As New clsGblSearch
        e.Handled = GblSear.CheckNumber(TextBoxdelaydays.Text, 2, e)
    End Sub

    ''' <summary>
    ''' Same synthetic F2 forwarding as the customer label, here opening the company lookup.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim eventArgs As KeyEventArgs
        eventArgs = New KeyEventArgs(Keys.F2)
        TextBoxCompany_KeyDown(sender, eventArgs)
    End Sub
    Private Sub TextBoxCompany_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Company_Help()
        End If

    End Sub
    ''' <summary>
    ''' Clearing the company box also blanks its Tag. Condition then drops the company filter for
    ''' BillWise and CustomerItemDetails, and Customer_Help searches with company id 0.
    ''' </summary>
    Private Sub TextBoxCompany_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxCompany.KeyUp
        If Trim(TextBoxCompany.Text) = "" Then
            TextBoxCompany.Text = ""
            TextBoxCompany.Tag = ""
        End If
    End Sub

    Private Sub LabelNameError_Click(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub TextBoxCompany_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Forwards an Enter key rather than F2; both keys open the salesman lookup.
    ''' </summary>
    Private Sub lblSalesMan_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim eventArgs As KeyEventArgs
        eventArgs = New KeyEventArgs(Keys.Enter)
        txtsalesman_KeyDown(sender, eventArgs)
    End Sub
    Private Sub txtsalesman_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            SalesMan_Help()
        End If
    End Sub
    Private Sub txtsalesman_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)
        If Trim(txtsalesman.Text = "") Then
            txtsalesman.Text = ""
            txtsalesman.Tag = ""
        End If
    End Sub
    ''' <summary>
    ''' Only active users flagged as salesmen are offered. On a pick, Text gets the name and Tag the
    ''' numeric user id that Condition uses for the SalesRegister salesman filter. The label's Tag
    ''' keeps the user's Customer_Log flag. Cancelling the dialog leaves all three unchanged.
    ''' </summary>
    Private Sub SalesMan_Help()
        Dim Condstr As String = ""
        Dim GblSear As New clsGblSearch
        Dim ELMEVEX_Type As New clsGblSearch.ELMEVEX_UserType
        Try

            Condstr = "and SalesMan = 'Y' and  User_Active='Y'"
            ELMEVEX_Type = GblSear.ELMEVEX_UserHelp(Trim(txtsalesman.Text), Condstr)
            If ELMEVEX_Type.Ret = True Then
                txtsalesman.Text = Trim(ELMEVEX_Type.User_Name)
                txtsalesman.Tag = Val(ELMEVEX_Type.User_Id)
                lblSalesMan.Tag = Trim(ELMEVEX_Type.Customer_Log)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Runs the bill-wise sales report. Condition("BillWise") is the only parameter passed to
    ''' USP_INV_Wise_Sales_Report through the WovenService web service. The service returns the
    ''' result as XML, which GetDataSet turns back into a DataSet, and its first table feeds an RDLC
    ''' report in a separate, non-modal viewer. Errors are shown in a message box and not rethrown.
    ''' </summary>
    Private Sub InvoiceWishSalesReportPrint()
        Dim strWhere As String
        Dim BalGood As Double = 0
        Dim CustName As String = ""
        Dim TotGoodVal As Double = 0
        Dim TotVal As Double = 0
        Dim TotSales As Double = 0
        Try


            Dim I As Double
            Dim j As Double
            Dim strval As Double
            Dim strval1 As Double
            Dim strval2 As Double
            Dim strval4 As Double
            Dim strval5 As Double
            Dim strval6 As Double
            Dim TotqtyVal As Double
            Dim totAmount As Double
            Dim TotCostVal As Double
            Dim TotProfitVal As Double
            Dim TotSoldVal As Double

            Dim DT As DataTable

            I = 0
            j = 0
            Dim xmlDoc As New System.Xml.XmlDocument

            Dim obj As New WovenServ.WovenService
            Dim xmlString As String
            Dim sqlparam(0) As WovenServ.SqlParameter

            Dim ds As New DataSet
            Dim spName As New WovenServ.SqlParameter
            Dim custid As New WovenServ.SqlParameter
            Dim Dsdate As New WovenServ.SqlParameter
            Dim ds_End_date As New WovenServ.SqlParameter

            Dim Strsql, Strsql1 As String
            Dim DS1 As DataSet
            Dim New_info_dset As New DataSet

            ' The parameter name has to match the procedure's @StrCond. Its value is the finished
            ' WHERE fragment, which already carries the company filter this procedure does not
            ' take separately.
            spName.ParameterName = "@StrCond"
            spName.DbType = WovenServ.DbType.String
            spName.Value = Condition("BillWise")


            sqlparam = {spName}
            xmlString = obj.FillDatasetFromProcedure("USP_INV_Wise_Sales_Report", sqlparam).OuterXml


            ds = GetDataSet(xmlString)
            ' A result with no tables is treated as no records. An empty first table still goes on
            ' to the viewer.
            If ds.Tables.Count <= 0 Then

                MsgBox("Record Not Found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            If ds Is Nothing Then Exit Sub

            If ds.Tables.Count > 0 Then
                Dim frm As New frmRDLCReportViewer
                ' The report file is looked up beside the executable first. Failing that, it is
                ' looked up under bin\RDLC relative to the current directory.
                Dim reportpath As String = Application.StartupPath & "\RDLC\InvoiceWishSalesReportPrint.rdlc"
                If Not File.Exists(reportpath) Then
                    reportpath = "bin\RDLC\InvoiceWishSalesReportPrint.rdlc"
                End If

                Dim param1 As New Microsoft.Reporting.WinForms.ReportParameter

                param1.Name = "CompanyName"
                param1.Values.Add(Trim(gblCompDet.Company))

                Dim param2 As New Microsoft.Reporting.WinForms.ReportParameter
                param2.Name = "CompanyAddress"
                param2.Values.Add(Trim(companyAddress))
                Dim param3 As New Microsoft.Reporting.WinForms.ReportParameter
                param3.Name = "ReportHeading"
                param3.Values.Add("Customer Invoice wise Report : " & Trim(TextBoxCustomer.Text))

                Dim param4 As New Microsoft.Reporting.WinForms.ReportParameter
                param4.Name = "date"
                ' In single-day mode the To picker is disabled and not used, so the From date is
                ' repeated, giving "Between d and d".
                param4.Values.Add(" Between  " + Trim(DateTimePickerFromDate.Text) + "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))

                Dim Paramlst As New List(Of Microsoft.Reporting.WinForms.ReportParameter)()
                Paramlst.Add(param1)
                Paramlst.Add(param2)
                Paramlst.Add(param3)
                Paramlst.Add(param4)
                frm.ReportViewer1.LocalReport.ReportPath = reportpath
                ' The first argument has to equal the dataset name inside the RDLC file; otherwise
                ' the report gets no data for that dataset.
                frm.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("InvoicewiseReport", ds.Tables(0))) 'Change DS to the RDLC DataSet name
                frm.ShowInTaskbar = True
                ' Each parameter name added above has to be declared in the RDLC; SetParameters
                ' throws on an unknown name.
                frm.ReportViewer1.LocalReport.SetParameters(Paramlst)
                frm.ReportViewer1.ZoomPercent = 100
                frm.ReportViewer1.RefreshReport()
                frm.Show()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub
    ''' <summary>
    ''' The print routine shows its own errors. If anything still escapes, the last exported HTML
    ''' file is opened with whatever program the system associates with it.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            InvoiceWishSalesReportPrint()
        Catch ex As Exception
            Process.Start(HtmlFilePath_For_Write_FileName)
        End Try

    End Sub


    ''' <summary>
    ''' Writes str to FilePath, creating the file or truncating an existing one, in StreamWriter's
    ''' default UTF-8 encoding. Closing the writer flushes its buffer. Returns nothing.
    ''' </summary>
    Function FileWrite(ByVal str As String, ByVal FilePath As String)
        Dim stream As New FileStream(FilePath, FileMode.Create)
        Dim sw As New StreamWriter(stream)

        sw.Write(str)
        sw.Close()
        stream.Close()

    End Function

    ''' <summary>
    ''' Exports the grid to Excel by way of HTML. The spread writes its full range to
    ''' HtmlFilePath_For_Write_FileName, and the file is read back. The Rep heading is put in front,
    ''' the whole is wrapped in html tags and written over the same file, and Excel.exe is started
    ''' on it.
    ''' </summary>
    Private Sub Export_To_Excel()
        Try
            Dim Success As Boolean
            Dim repHtml As String
            Dim html1 As String
            Dim stream As FileStream
            Dim reader As StreamReader


            ' Rep reads the current pickers and boxes, so the heading matches the filters on
            ' screen at export time.
            repHtml = Me.Rep
            Dim sHTML As String
            Success = GridDetails.ExportRangeToHTML(0, 0, GridDetails.MaxCols, GridDetails.MaxRows, HtmlFilePath_For_Write_FileName, False, "")


            ' The file is closed after reading so FileWrite can recreate it under the same name.
            stream = New FileStream(HtmlFilePath_For_Write_FileName, FileMode.Open)
            reader = New StreamReader(stream)

            html1 = reader.ReadToEnd

            reader.Close()
            stream.Close()

            repHtml = "<html>" & repHtml & html1 & "</html>"

            FileWrite(repHtml, HtmlFilePath_For_Write_FileName)

            Process.Start("Excel.exe", HtmlFilePath_For_Write_FileName)

        Catch ex As Exception
            ' A file Excel still holds open makes the open or write fail with a sharing error.
            ' That case is matched on the English message text and reported briefly; any other
            ' error is shown in full.
            If ex.Message.Contains("it is being used by another process.") Then
                MsgBox("Excel Sheet Already Openned in this Name.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox(ex.ToString, MsgBoxStyle.Information, Me.Text)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Returns the HTML heading placed above the exported grid. A borderless block holds the title,
    ''' print time and company. A bordered row follows with the year of the From date, the date
    ''' range and the customer under Ledger. It only reads the controls and changes nothing.
    ''' </summary>
    Function Rep()
        Dim sb As New System.Text.StringBuilder
        Dim strWhere As String
        Dim strWhere_disp As String
        Dim yr As String
        Dim Custmr As String
        Dim Company As String

        ' The year comes from the From date alone, so a range that spans two years still shows one
        ' year.
        yr = DateTimePickerFromDate.Value.Year
        Custmr = Trim(TextBoxCustomer.Text)
        Company = Trim(TextBoxCompany.Text)

        sb.Append("<Table width=1000" & " border=0 CellSpacing  = 0 CellPadding=0 bordercolordark=White  bordercolorlight=Gray>")



        sb.Append("<br>")
        sb.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        sb.Append("<td Colspan=12 Align=Center><B><Font Face=Verdana size=0.25>&nbsp; OutStanding Billwise Report &nbsp;</FONT></td>")
        sb.Append("</tr>")

        sb.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        sb.Append("<td>&nbsp;</td>")
        sb.Append("<td>&nbsp;</td>")
        ' Now is formatted with a 24-hour clock, so a quarter past two in the afternoon shows as
        ' 14:15.
        sb.Append("<td Colspan=10 Align=Center><B><Font Face=Verdana size=0.25>&nbsp; Date :" & Format(Now, "dd/MM/yyyy HH:mm") & "  &nbsp;</FONT></td>")
        sb.Append("</tr>")


        sb.Append("<br>")
        sb.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        sb.Append("<td  Colspan=5 Align=Right><B><Font Face=Verdana size=0.25>Company</Font></td>")
        sb.Append("<td Colspan=5>&nbsp;" & Company & "</td>")
        sb.Append("</tr>")
        sb.Append("<br>")
        sb.Append("</table>")

        sb.Append("<Table width=1000" & " border=1 CellSpacing  = 0>")

        sb.Append("<TR bordercolordark=White  bordercolorlight=Gray>")

        sb.Append("<td Colspan=2><B><Font Face=Verdana size=1>Year</Font></td>")
        sb.Append("<td >&nbsp;" & yr & "</td>")
        ' Trim turns each Date into text. As the Date part has a midnight time, VB shows only the
        ' date, in the current culture's short format.
        sb.Append("<td Colspan=4><B><Font Face=Verdana size=1>Invoice Date From : </Font></b>" & Trim(DateTimePickerFromDate.Value.Date) & "<b><Font Face=Verdana size=1>&nbsp;&nbsp;To</font></B> : " & Trim(DateTimePickerToDate.Value.Date) & " </td>")
        sb.Append("<td Colspan=1><B><Font Face=Verdana size=1>Ledger</Font></td>")
        sb.Append("<td Colspan=4>&nbsp;" & Custmr & "</td>")


        sb.Append("</tr>")

        sb.Append("<br>")
        sb.Append("<br>")

        sb.Append("</table>")
        sb.Append("<TR bordercolordark=White  bordercolorlight=Gray>")

        sb.Append("<td Colspan=3>&nbsp;</td>")


        sb.Append("<td Colspan=4>&nbsp;</td>")


        sb.Append("</tr>")
        Return sb.ToString

    End Function

    Private Sub GridDetails_KeyUpEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyUpEvent)


        With GridDetails
            If Not (e.keyCode = Keys.Up) And Not (e.keyCode = Keys.Down) And Not (e.keyCode = ColDisper) Then
                Select Case .ActiveCol

                End Select
            End If
        End With
    End Sub


    ''' <summary>
    ''' Only a double-click in the bill number column acts. The bill id sits in the cell's CellTag,
    ''' which is read after Row and Col point at that cell, and it is copied into Salesbillid before
    ''' FormSalesBill opens. Cells without a positive id open nothing, though Salesbillid is still
    ''' overwritten.
    ''' </summary>
    Private Sub GridDetails_DblClick(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_DblClickEvent)
        With GridDetails

            .Row = .ActiveRow

            Select Case .ActiveCol

                Case ColBillNo
                    .Col = ColBillNo
                    Salesbillid = Val(.CellTag)
                    If Val(.CellTag) > 0 Then
                        Dim Rep As New FormSalesBill
                        Rep.Tag = "CustOutStadingBillwise"
                        Rep.Show()
                    End If
            End Select
        End With

    End Sub

    Private Sub PanelBody_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub lblBranchName_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim eventArgs As KeyEventArgs
        eventArgs = New KeyEventArgs(Keys.F2)
        txtBranchName_KeyDown(sender, eventArgs)
    End Sub

    ''' <summary>
    ''' Offers only branches of the logged-in company (gblCompId), not of the company in the company
    ''' box. A pick puts the branch id in the Tag, which Condition filters on as SBH.CBranch_Id.
    ''' </summary>
    Private Sub Branch_Help()
        Dim Condstr As String = ""
        Dim GblSear As New clsGblSearch
        Dim ELMEVEX_type As New clsGblSearch.ELMEVEX_CompanyBranchType
        Try

            Condstr = Condstr & " And TCM.Company_Id= " & Val(gblCompId)
            ELMEVEX_type = GblSear.ELMEVEX_CompanyBranchTypeHelp(Trim(txtBranchName.Text), Condstr)
            If ELMEVEX_type.Ret = True Then
                txtBranchName.Text = Trim(ELMEVEX_type.Branch_Name)
                txtBranchName.Tag = Val(ELMEVEX_type.Branch_Id)

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub txtBranchName_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtBranchName.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Branch_Help()
        End If
    End Sub

    ''' <summary>
    ''' Emptying the box sets the Tag to 0, which removes the CBranch filter; Init later puts back
    ''' the logged-in branch.
    ''' </summary>
    Private Sub txtBranchName_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtBranchName.KeyUp
        If Len(txtBranchName.Text) = 0 Then
            txtBranchName.Text = ""
            txtBranchName.Tag = 0
        End If
    End Sub

    Private Sub FormDCReportBillWise_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    Private Sub FormDCReportBillWise_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Close()
        End If
    End Sub

    ''' <summary>
    ''' A minimized form gets the tool-window border and returns to a sizable border when restored;
    ''' a maximized form keeps whatever border it had.
    ''' </summary>
    Private Sub FormDCReportBillWise_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If WindowState = FormWindowState.Minimized Then
            FormBorderStyle = Windows.Forms.FormBorderStyle.SizableToolWindow
        ElseIf WindowState = FormWindowState.Normal Then
            FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        End If
    End Sub

    Private Sub Label2_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim eventArgs As KeyEventArgs
        eventArgs = New KeyEventArgs(Keys.F2)
        TextBoxbranch_KeyDown(sender, eventArgs)
    End Sub
    ''' <summary>
    ''' Customer branch lookup, searched by the chosen customer's id, so a customer is needed first.
    ''' Without one, the user is told and sent back to the customer box. The chosen id goes to
    ''' TextBoxbranch.Tag, which Condition filters on as SBH.Branch_Id.
    ''' </summary>
    Private Sub Branch_Help1()
        Dim Condstr As String = ""
        Dim GblSear As New clsGblSearch
        Dim ELMEVEX_type As New clsGblSearch.ELMEVEX_BranchType
        If Not Val(TextBoxCustomer.Tag) = 0 Then
            Condstr = Condstr & " And TBM.Customer_Id=" & Val(TextBoxCustomer.Tag)
        Else
            MsgBox(Global_SelectCustomer_Message, MsgBoxStyle.Information)
            TextBoxCustomer.Focus()
            Exit Sub
        End If
        Try
            ELMEVEX_type = GblSear.ELMEVEX_BranchHelp(Trim(TextBoxbranch.Text), Condstr)
            If ELMEVEX_type.Ret = True Then
                TextBoxbranch.Tag = Val(ELMEVEX_type.Branch_Id)
                TextBoxbranch.Text = Trim(ELMEVEX_type.Branch_Name)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub TextBoxbranch_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Branch_Help1()
        End If
    End Sub
    ''' <summary>
    ''' An emptied box sets Tag 0, so Condition drops the customer branch filter.
    ''' </summary>
    Private Sub TextBoxbranch_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)
        If Len(TextBoxbranch.Text) = 0 Then
            TextBoxbranch.Text = ""
            TextBoxbranch.Tag = 0
        End If
    End Sub

    ''' <summary>
    ''' Resets the filters and the grid and puts back the logged-in company and branch.
    ''' </summary>
    Private Sub Init()
        ' StrCond is a form-level field that Condition also rebuilds; clearing it here leaves no
        ' earlier filter behind.
        StrCond = ""
        DateTimePickerFromDate.Value = gDate
        DateTimePickerToDate.Value = gDate
        TextBoxCustomer.Text = ""
        TextBoxCustomer.Tag = ""
        TextBoxbranch.Text = ""
        TextBoxbranch.Tag = 0
        txtsalesman.Text = ""
        txtsalesman.Tag = ""
        TextBoxdelaydays.Text = ""
        ' Setting index 0 raises SelectedIndexChanged when the index actually changes, which
        ' re-enables both pickers.
        ComboBoxDateType.SelectedIndex = 0
        ' Index 2 is the pay mode for which Condition adds no filter.
        ComboBoxPayMode.SelectedIndex = 2
        ' The branch and company boxes go back to the logged-in branch and company rather than to
        ' empty, so those filters stay on after a reset.
        txtBranchName.Text = Trim(gblBranchDet.Branch_Name)
        txtBranchName.Tag = Val(gblBranchDet.Branch_Id)
        clearGrid()
        TextBoxCustomer.Focus()
        TextBoxCompany.Text = Trim(gblCompDet.Company)
        TextBoxCompany.Tag = Val(gblCompDet.CompanyId)
    End Sub

    ''' <summary>
    ''' Runs one of two lookups, chosen by the user's Customer_Log flag. With N, customers come from
    ''' the Sundry Debtors group. They must be active and belong to the company in the company box
    ''' or be marked common. One type is excluded: R excludes B, any other ReportType excludes A.
    ''' With Y, only customers linked to the current user are offered, and any other flag opens no
    ''' lookup. A pick sets Text to the name and Tag to the numeric id.
    ''' </summary>
    Private Sub Customer_Help()
        Dim strFindQuery As String = ""
        Dim HelpCust As New clsGblSearch
        Dim RetCust As New clsGblSearch.ELMEVEX_CustomerType
        Try
            If Trim(gblUserDet.Customer_Log) = "N" Then
                If UCase(CommonMessages.ReportType) = "R" Then
                    strFindQuery = strFindQuery & " And tc.Type<>'B' "
                Else
                    strFindQuery = strFindQuery & " And tc.Type<>'A' "
                End If
                strFindQuery = strFindQuery & " and tc.Active = 'Y'"
                strFindQuery = strFindQuery & " and (Company_Id =" & Val(TextBoxCompany.Tag) & " or Common=1) "
                strFindQuery = strFindQuery & " and GroupName = 'Sundry Debtors'"
                RetCust = HelpCust.ELMEVEX_CustomerHelp(Trim(TextBoxCustomer.Text), strFindQuery, "")
                If RetCust.Ret = True Then
                    TextBoxCustomer.Text = Trim(RetCust.Customer_Name)
                    TextBoxCustomer.Tag = Val(RetCust.Customer_Id)
                End If
            ElseIf Trim(gblUserDet.Customer_Log) = "Y" Then
                strFindQuery = " Customer_Log = 'Y' "
                strFindQuery = strFindQuery & " and userID = " & Val(gblUserId)
                RetCust = HelpCust.ELMEVEX_CustomerandLogHelp(Trim(TextBoxCustomer.Text), strFindQuery)
                If RetCust.Ret = True Then
                    TextBoxCustomer.Text = Trim(RetCust.Customer_Name)
                    TextBoxCustomer.Tag = Val(RetCust.Customer_Id)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Lists active companies only. The chosen id in Tag feeds both the company filter in Condition
    ''' and the customer lookup.
    ''' </summary>
    Private Sub Company_Help()
        Dim strFindQuery As String = ""
        Dim HelpCompany As New clsGblSearch
        Dim RetCompany As New clsGblSearch.ELMEVEX_CompanyType
        Try
            strFindQuery = strFindQuery & " and Active = 'Y'"
            RetCompany = HelpCompany.ELMEVEX_CompanyHelp(Trim(TextBoxCompany.Text), strFindQuery)
            If RetCompany.Ret = True Then
                TextBoxCompany.Text = Trim(RetCompany.Company_Name)
                TextBoxCompany.Tag = Val(RetCompany.Company_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the filter text the report procedures append to their WHERE. Every clause starts
    ''' with " and"; a zero Tag adds no filter for that field.
    ''' </summary>
    Private Function Condition(ByVal RptName As String) As String
        ' Reset first so a fragment from an earlier report never carries over; an unknown RptName
        ' returns an empty string.
        StrCond = ""
        Select Case RptName
            Case "CustomerOutstandingSummary", "CustomerOutstandingReceipts", "CustomerItemDetails", "SalesRegister", "BillWise"
                ' This clause assigns rather than appends, so it starts the fragment, and every
                ' later clause appends. Example with customer Tag 12, branch Tag 3, no customer
                ' branch, company Tag 1, report type R and single-day mode: BillWise gives " and
                ' SBH.Customer_Id = 12 and SBH.CBranch_Id = 3 and SBH.Company_Id = 1 and SBH.Type
                ' = 'R' and  Sales_Bill_Date = '…'".
                If Val(TextBoxCustomer.Tag) <> 0 Then StrCond = " and SBH.Customer_Id = " & Val(TextBoxCustomer.Tag)
                If Val(txtBranchName.Tag) <> 0 Then StrCond = StrCond & " and SBH.CBranch_Id = " & Val(txtBranchName.Tag)
                If Val(TextBoxbranch.Tag) <> 0 Then StrCond = StrCond & " and SBH.Branch_Id = " & Val(TextBoxbranch.Tag)
                ' These two procedures take no company parameter, so the company goes here.
                If (RptName = "BillWise" Or RptName = "CustomerItemDetails") And Val(TextBoxCompany.Tag) <> 0 Then StrCond = StrCond & " and SBH.Company_Id = " & Val(TextBoxCompany.Tag)
                If RptName = "SalesRegister" And Val(txtsalesman.Tag) <> 0 Then StrCond = StrCond & " and SBH.SalesManId = " & Val(txtsalesman.Tag)
                ' The type filter is added for every report in this group, taken from ReportType.
                StrCond = StrCond & " and SBH.Type = '" & Trim(ReportType) & "'"
                ' For CustomerOutstandingReceipts, a non-zero delay-days value replaces the date
                ' filter and both pickers are ignored. For example, 30 keeps only bills dated
                ' within the last 30 days by the server's clock.
                If RptName = "CustomerOutstandingReceipts" And Val(TextBoxdelaydays.Text) <> 0 Then
                    StrCond = StrCond & " And  DATEDIFF(day, SBH.Sales_Bill_Date, getdate()) <= " & Val(TextBoxdelaydays.Text)
                ElseIf ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond & " and  Sales_Bill_Date = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond & " and  Sales_Bill_Date between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If
                ' Credit or Cash filter on the pay mode; "Both" (index 2) does not.
                If RptName = "SalesRegister" And (ComboBoxPayMode.SelectedIndex = 0 Or ComboBoxPayMode.SelectedIndex = 1) Then
                    ' The combo's item text is sent as the PayMode value, so the item captions
                    ' have to match the stored codes.
                    StrCond = StrCond & " and  SBH.PayMode = '" & Trim(ComboBoxPayMode.SelectedItem) & "'"
                End If
                ' ORDER BY is appended last, so the procedure has to put this fragment at the very
                ' end of its query. Any clause added after it here would break the SQL.
                If RptName = "CustomerOutstandingReceipts" Then StrCond = StrCond & " order by CM.Customer_Name,SBH.Sales_Bill_No "
            Case "CustomerOutstandingReceiptsLEDGER"
                ' The customer's ledger entries (alias T) over the same dates.
                If Val(TextBoxCustomer.Tag) <> 0 Then StrCond = " and T.LedgerId = " & Val(TextBoxCustomer.Tag)
                ' Dates are compared as text, and convert style 112 gives yyyymmdd, so this relies
                ' on DtToYMD producing the same digit layout. This report always uses the range
                ' and has no type filter.
                StrCond = StrCond & " and  convert(varchar(10),T.Trans_Date,112) between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
            Case "PaymentReceiptDetails"
                ' Receipts use the PRH header alias, and only customer, type and date filters
                ' apply.
                If Val(TextBoxCustomer.Tag) <> 0 Then StrCond = " and PRH.Customer_Id = " & Val(TextBoxCustomer.Tag)
                StrCond = StrCond & " and PRH.Type = '" & Trim(ReportType) & "'"
                If ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond & " and  PRH.Payment_Receipt_Date = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond & " and  PRH.Payment_Receipt_Date between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If
        End Select
        Return StrCond
    End Function
End Class
End Namespace
