' Runs a bill-wise outstanding report screen that also serves as a Payment Receipt Details screen,
' depending on whether the form's Tag is "PaymentReceiptDetails". Load, Activated and both report
' buttons check that Tag to pick captions, visible fields and the report routine. The lookup
' helpers for customer, company, salesman and branch put a display name in a text box's Text and
' an id in its Tag. Other handlers here read those Tags; for example, Branch_Help1 reads the
' customer Tag. Clearing a box resets its Tag. Export_To_Excel exports the grid to HTML, wraps it
' with the header from Rep and the totals from Footer, overwrites the file and opens it in Excel.
Imports System.IO

Namespace ELMEVEX
Partial Public Class FormDCReportBillWise
    Inherits System.Windows.Forms.Form

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    ''' <summary>The screen opens with the filters of a fresh screen (the logged-in company and branch).</summary>
    Private Sub FormDCReportBillWise_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The parameter is looked up for the logged-in company and branch and kept upper-cased in
        ' a shared field.
        NegativeDelaydaysreq = UCase(gblParameterValue("NegativeDelaydaysreq", gblCompDet.CompanyId, gblBranchId))
        Init()
        ' The caption and window title change only for the payment receipt variant. The same Tag
        ' test is repeated in ButtonShowReport_Click, Button1_Click and the Activated handler.
        If Me.Tag = "PaymentReceiptDetails" Then LabelCaption.Text = "Payment Receipt Details" : Text = LabelCaption.Text
    End Sub

    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        ' Any Tag other than "PaymentReceiptDetails", including an empty one, runs the outstanding
        ' report.
        If Me.Tag = "PaymentReceiptDetails" Then PaymentReceiptDetails_Report() Else Oustanding_new_format()
    End Sub

    ''' <summary>
    ''' Setting the row count to 0 and then back to 15 discards the previous rows and leaves 15
    ''' blank ones. The totals and delay-credit boxes are emptied with them.
    ''' </summary>
    Private Function clearGrid()
        With GridDetails
            .MaxRows = 0
            .MaxRows = 15
        End With
        TextBoxtotal.Text = ""
        TextBoxPaidAmt.Text = ""
        TextBoxBal.Text = ""
        TBDelayCreditFrom.Text = ""
        TBDelayCreditTo.Text = ""

    End Function

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        ' Cancel resets the screen by running the same Init that Load runs.
        Init()
    End Sub

    Private Sub LabelCustomerName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCustomerName.Click
        ' A click on the label is turned into an F2 key press so that it reuses the customer
        ' lookup path.
        Dim KeyEvent As New KeyEventArgs(Keys.F2)
        TextBoxCustomer_KeyDown(sender, KeyEvent)
    End Sub

    Private Sub TextBoxCustomer_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomer.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Customer_Help()
            ' After a customer lookup, the bill-wise option is unticked and both it and the type
            ' combo are locked. They stay locked until the customer box is emptied again.
            chkboxbillwise.Checked = False
            ComboBoxType.Enabled = False
            chkboxbillwise.Enabled = False
        End If
    End Sub

    Private Sub TextBoxCustomer_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomer.KeyUp
        ' An emptied customer box resets its Tag to an empty string. Branch_Help1 reads that value
        ' through Val as 0 and asks for a customer. The grid and the locked controls are also
        ' reset here, with ComboBoxType going back to its first entry.
        If Len(TextBoxCustomer.Text) = 0 Then
            TextBoxCustomer.Text = ""
            TextBoxCustomer.Tag = ""
            With GridDetails
                .MaxRows = 0
                .MaxRows = 15
            End With
            ComboBoxType.Enabled = True
            ComboBoxType.SelectedIndex = 0
            chkboxbillwise.Checked = False
            chkboxbillwise.Enabled = True
            Label2.Enabled = True
            TextBoxbranch.Enabled = True
        End If
    End Sub

    Private Sub ComboBoxDateType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxDateType.SelectedIndexChanged
        ' Index 0 leaves both dates free. Index 1 is a single day, so From takes To's text and To
        ' is locked. Index 2 sets From to the first of the current month. Index 3 sets From to the
        ' first of January.
        If ComboBoxDateType.SelectedIndex = 0 Then
            DateTimePickerFromDate.Enabled = True
            DateTimePickerToDate.Enabled = True
        ElseIf ComboBoxDateType.SelectedIndex = 1 Then
            DateTimePickerFromDate.Text = DateTimePickerToDate.Text
            DateTimePickerFromDate.Enabled = True
            DateTimePickerToDate.Enabled = False
        ElseIf ComboBoxDateType.SelectedIndex = 2 Then
            DateTimePickerFromDate.Enabled = False
            ' The date string is built day first, without zero padding on the month, so it parses
            ' as the first of the month only under a day-first culture.
            DateTimePickerFromDate.Text = "01/" & Today.Month.ToString & "/" & Today.Year.ToString
            DateTimePickerToDate.Enabled = True
        ElseIf ComboBoxDateType.SelectedIndex = 3 Then
            DateTimePickerFromDate.Enabled = False
            DateTimePickerFromDate.Text = "01/01/" & Today.Year.ToString
            DateTimePickerToDate.Enabled = True
        End If
    End Sub

    Private Sub TextBoxdelaydays_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxdelaydays.KeyPress
        Dim TBSearch As New clsGblSearch
        'To Check Valid Character is pressed in Day Wise number format
        e.Handled = TBSearch.CheckNumber(TextBoxdelaydays.Text, 2, e)
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        ' The label click reuses the company lookup by sending an F2 key.
        Dim keyevent As New KeyEventArgs(Keys.F2)
        TextBoxCompany_KeyDown(sender, keyevent)
    End Sub

    Private Sub TextBoxCompany_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Company_Help()
        End If
    End Sub

    Private Sub TextBoxCompany_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyUp
        ' Unlike the salesman box, text that holds only spaces also counts as empty here, so it is
        ' cleared together with its Tag.
        If Trim(TextBoxCompany.Text) = "" Then
            TextBoxCompany.Text = ""
            TextBoxCompany.Tag = ""
        End If
    End Sub

    Private Sub LabelNameError_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelNameError.Click

    End Sub

    Private Sub TextBoxCompany_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxCompany.TextChanged

    End Sub

    Private Sub lblSalesMan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSalesMan.Click
        ' Enter is sent instead of F2; txtsalesman_KeyDown treats both keys alike.
        Dim KeyEvent As New KeyEventArgs(Keys.Enter)
        txtsalesman_KeyDown(sender, KeyEvent)
    End Sub

    Private Sub txtsalesman_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtsalesman.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Call SalesMan_Help()
        End If

    End Sub

    Private Sub txtsalesman_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtsalesman.KeyUp
        ' The comparison happens inside Trim, so the test is true only for a box that is exactly
        ' empty. A box holding only spaces keeps its text and Tag.
        If Trim(txtsalesman.Text = "") Then
            txtsalesman.Text = ""
            txtsalesman.Tag = ""
        End If
    End Sub

    Private Sub SalesMan_Help()
        Dim crit As String = ""
        Dim mSearchString As String
        Dim TBSearch As New clsGblSearch
        Dim ClsHvr As New clsGblSearch.ELMEVEX_UserType
        Try
            'To Added the Search Condition in Statin withname
            crit = "and SalesMan = 'Y' and  User_Active='Y'"
            'Added the cLient Name in Help
            ClsHvr = TBSearch.ELMEVEX_UserHelp(Trim(txtsalesman.Text), crit)
            'Set the Values in the Text Box 
            If ClsHvr.Ret = True Then
                ' On a selection, the name goes into Text and the numeric user id into Tag.
                ' Customer_Log is parked on the label's Tag.
                txtsalesman.Text = Trim(ClsHvr.User_Name)
                txtsalesman.Tag = Val(ClsHvr.User_Id)
                lblSalesMan.Tag = Trim(ClsHvr.Customer_Log)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try

            ' Any exception in either report routine is not shown to the user; instead the HTML
            ' output path is opened with its default program.
            If Me.Tag = "PaymentReceiptDetails" Then PaymentReceiptDetails_Report() Else Call CustomerOutstanding_Report()

        Catch ex As Exception
            System.Diagnostics.Process.Start(HtmlFilePath_For_Write_FileName)

        End Try
    End Sub

    ''' <summary>
    ''' FileMode.Create truncates or creates the file, so the string replaces any earlier content.
    ''' Closing the writer flushes it before the stream is closed. The function returns no value.
    ''' </summary>
    Function FileWrite(ByVal str As String, ByVal FilePath As String)
        Dim fs As New System.IO.FileStream(FilePath, FileMode.Create)
        Dim sw As New System.IO.StreamWriter(fs)
        sw.Write(str)
        sw.Close()
        fs.Close()
    End Function

    Private Sub Export_To_Excel()
        Try
            Dim boolExport As Boolean
            Dim str_From, StrImp, StrHTML As String
            Dim Footer_Value As String
            ' The branch column (column 2) is hidden for the export unless branch display is
            ' ticked. It is shown again at the end, whether the export succeeds or fails.
            Dim blnbranch As Boolean = ChkBranch.Checked
            ' The header and footer are built before the grid changes. Footer takes its totals
            ' from the text boxes, not from the grid.
            str_From = Rep()
            Footer_Value = Footer()
            With GridDetails
                .Col = COLBranch
                ' The branch column is hidden for the export unless ChkBranch is ticked.
                .ColHidden = Not (blnbranch)
            End With
            ' The whole grid, from row and column 0 up to MaxRows and MaxCols, is written to the
            ' HTML file.
            boolExport = GridDetails.ExportRangeToHTML(0, 0, GridDetails.MaxCols, GridDetails.MaxRows, HtmlFilePath_For_Write_FileName, False, "")
            ' The export is read back so it can be wrapped between the report header and the
            ' totals footer. The same path is then overwritten by FileWrite.
            Dim fs As New System.IO.FileStream(HtmlFilePath_For_Write_FileName, System.IO.FileMode.Open)

            Dim sr As New System.IO.StreamReader(fs)
            StrImp = sr.ReadToEnd()
            sr.Close()
            fs.Close()
            StrHTML = "<html>" + str_From + StrImp + Footer_Value + "</html>"
            FileWrite(StrHTML, HtmlFilePath_For_Write_FileName)
            ' The file path is passed to Excel.exe as its argument. This needs Excel to be
            ' resolvable by that name.
            System.Diagnostics.Process.Start("Excel.exe", HtmlFilePath_For_Write_FileName)

        Catch ex As Exception
            ' A locked file is detected by matching the exception's message text, which is usually
            ' because the workbook is still open. Any other error shows the full exception.
            If ex.Message.Contains("it is being used by another process.") Then
                MsgBox("Excel Sheet Already Openned in this Name.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox(ex.ToString, MsgBoxStyle.Information, Me.Text)
            End If
        Finally
            With GridDetails
                ' This runs whether or not the export succeeded, so the on-screen grid always gets
                ' its branch column back.
                .Col = COLBranch
                .ColHidden = False
            End With
        End Try

    End Sub

    ''' <summary>
    ''' Builds the HTML title block. It has the report name and the current time, then the company
    ''' text, the From date's year, the date range and the customer text as the ledger. When the
    ''' range spans two years, only the From year is printed.
    ''' </summary>
    Function Rep()
        Dim StrHTML As New System.Text.StringBuilder
        Dim Selected_Item As String
        Dim Selected_From_Location As String
        Dim Year As String
        Year = DateTimePickerFromDate.Value.Year
        Selected_Item = Trim(TextBoxCustomer.Text)
        Selected_From_Location = Trim(TextBoxCompany.Text)
        StrHTML.Append("<Table width=1000 border=0 CellSpacing  = 0 CellPadding=0 bordercolordark=White  bordercolorlight=Gray>")
        StrHTML.Append("<br>")
        StrHTML.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        StrHTML.Append("<td Colspan=12 Align=Center><B><Font Face=Verdana size=0.25>&nbsp; OutStanding Billwise Report &nbsp;</FONT></td>")
        StrHTML.Append("</tr>")
        StrHTML.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        StrHTML.Append("<td>&nbsp;</td>")
        StrHTML.Append("<td>&nbsp;</td>")
        StrHTML.Append("<td Colspan=10 Align=Center><B><Font Face=Verdana size=0.25>&nbsp; Date :" & Format(Now, "dd/MM/yyyy HH:mm") & "  &nbsp;</FONT></td>")
        StrHTML.Append("</tr>")
        StrHTML.Append("<br>")
        StrHTML.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        StrHTML.Append("<td  Colspan=5 Align=Right><B><Font Face=Verdana size=0.25>Company</Font></td>")
        StrHTML.Append("<td Colspan=5>&nbsp;" & Selected_From_Location & "</td>")
        StrHTML.Append("</tr>")
        StrHTML.Append("<br>")
        StrHTML.Append("</table>")
        StrHTML.Append("<Table width=1000 border=1 CellSpacing  = 0>")
        StrHTML.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        StrHTML.Append("<td Colspan=2><B><Font Face=Verdana size=1>Year</Font></td>")
        StrHTML.Append("<td >&nbsp;" & Year & "</td>")
        ' Trim turns each Date into a string. Because .Date zeroes the time, VB's conversion gives
        ' the date alone in the current culture's short form.
        StrHTML.Append("<td Colspan=4><B><Font Face=Verdana size=1>Invoice Date From : </Font></b>" & Trim(DateTimePickerFromDate.Value.Date) & "<b><Font Face=Verdana size=1>&nbsp;&nbsp;To</font></B> : " & Trim(DateTimePickerToDate.Value.Date) & " </td>")
        StrHTML.Append("<td Colspan=1><B><Font Face=Verdana size=1>Ledger</Font></td>")
        StrHTML.Append("<td Colspan=4>&nbsp;" & Selected_Item & "</td>")
        StrHTML.Append("</tr>")
        StrHTML.Append("<br>")
        StrHTML.Append("<br>")
        StrHTML.Append("</table>")
        StrHTML.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        StrHTML.Append("<td Colspan=3>&nbsp;</td>")
        StrHTML.Append("<td Colspan=4>&nbsp;</td>")
        StrHTML.Append("</tr>")
        Rep = StrHTML.ToString
    End Function

    ''' <summary>
    ''' Builds a one-row totals table. "Total" spans the first six cells, followed by the total,
    ''' paid and balance text exactly as shown in the boxes, then two blank cells.
    ''' </summary>
    Function Footer()
        Dim total As String
        Dim paidamt As String
        Dim bal As String
        Dim str As String
        Dim StrHTML As New System.Text.StringBuilder
        total = Trim(TextBoxtotal.Text)
        paidamt = Trim(TextBoxPaidAmt.Text)
        bal = Trim(TextBoxBal.Text)
        StrHTML.Append("<Table width=1000 border=1 CellSpacing  = 0>")
        StrHTML.Append("<TR bordercolordark=White  bordercolorlight=Gray font-weight=bold>")
        StrHTML.Append("<td Colspan=6 align=right>Total</td>")
        StrHTML.Append("<td>" & total & "</td>")
        StrHTML.Append("<td>" & paidamt & "</td>")
        StrHTML.Append("<td>" & bal & "</td>")
        StrHTML.Append("<td>&nbsp;</td>")
        StrHTML.Append("<td>&nbsp;</td>")
        StrHTML.Append("</tr>")
        StrHTML.Append("</table>")
        Footer = StrHTML.ToString

    End Function

    Private Sub GridDetails_KeyUpEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyUpEvent) Handles GridDetails.KeyUpEvent
        If (e.keyCode <> Keys.Up) And (e.keyCode <> Keys.Down) And (e.keyCode <> Keys.Enter) Then
            With GridDetails
                Dim cur_row As Integer = .ActiveCol

            End With
        End If
    End Sub

    Private Sub GridDetails_DblClick(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_DblClickEvent) Handles GridDetails.DblClick
        With GridDetails
            Dim frm As New FormSalesBill
            ' The double-click acts only on the bill number column, where the cell's tag holds the
            ' bill id.
            .Row = .ActiveRow
            If .ActiveCol = COLBillNo Then
                .Col = COLBillNo
                ' The id is stored in the shared Salesbillid before the check. A tag that is empty
                ' or non-numeric gives 0, which overwrites the field but opens no form.
                Salesbillid = Val(.CellTag)
                If Val(.CellTag) > 0 Then
                    ' FormSalesBill is opened with this Tag and the id in the shared field; it is
                    ' created on every double-click even when it is not shown.
                    frm.Tag = "CustOutStadingBillwise"
                    frm.Show()
                End If
            End If
        End With
    End Sub

    Private Sub PanelBody_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelBody.Paint

    End Sub

    Private Sub lblBranchName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBranchName.Click
        ' The label click reuses the branch lookup by sending an F2 key.
        Dim KeyEvent As New KeyEventArgs(Keys.F2)
        txtBranchName_KeyDown(sender, KeyEvent)
    End Sub

    Private Sub Branch_Help()
        Dim crit As String = ""
        Dim TBSearch As New clsGblSearch
        Dim ClsHvr As New clsGblSearch.ELMEVEX_CompanyBranchType
        Try
            'To Added the Search Condition in Statin withname
            crit = crit & " And TCM.Company_Id= " & Val(gblCompId)
            'Added the Branch Name in Help
            ClsHvr = TBSearch.ELMEVEX_CompanyBranchTypeHelp(Trim(txtBranchName.Text), crit)
            'Set the Values in the Text Box 
            If ClsHvr.Ret = True Then
                ' On a selection, the branch name goes into Text and the numeric branch id into
                ' Tag.
                txtBranchName.Text = Trim(ClsHvr.Branch_Name)
                txtBranchName.Tag = Val(ClsHvr.Branch_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub txtBranchName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranchName.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Branch_Help()
        End If
    End Sub

    Private Sub txtBranchName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranchName.KeyUp
        If Len(txtBranchName.Text) = 0 Then
            txtBranchName.Text = ""
            ' Branch Tags are reset to the number 0, whereas the customer Tag is reset to an empty
            ' string.
            txtBranchName.Tag = 0
        End If
    End Sub

    Private Sub FormDCReportBillWise_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Esc_FormClosing(e, Me, Me.Text)
    End Sub

    Private Sub FormDCReportBillWise_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub FormDCReportBillWise_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' A minimized form switches to a tool-window border, and restoring it to normal brings
        ' back the sizable border. A maximized window keeps whichever style it had.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.SizableToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        End If
    End Sub

    ''' <summary>As the sibling report screens: the login company's address until a report reads the header; Payment Receipt Details hides the delay days (FormInvReportBillWise).</summary>
    Private Sub FormDCReportBillWise_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        companyAddress = Trim(gblCompDet.Addr1) & "," & Trim(gblCompDet.Addr2) & "," & Trim(gblCompDet.Addr3) & Trim(gblCompDet.Area) & "," & Trim(gblCompDet.City) & "-" & Trim(gblCompDet.Pincode)
        ' The delay-days label and box are hidden on every activation for the receipt variant.
        If Me.Tag = "PaymentReceiptDetails" Then Labeldelaydays.Visible = False : TextBoxdelaydays.Visible = False
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        Dim KeyEvent As New KeyEventArgs(Keys.F2)
        TextBoxbranch_KeyDown(sender, KeyEvent)
    End Sub

    ''' <summary>
    ''' The branch lookup is filtered by the selected customer. A Tag such as "12" adds " And
    ''' TBM.Customer_Id=12". A Tag holding a comma, such as "12,15", adds no customer filter at all.
    ''' A Tag that is empty or 0 stops with a message and sends focus back to the customer box.
    ''' </summary>
    Private Sub Branch_Help1()
        Dim crit As String = ""
        Dim TBSearch As New clsGblSearch
        Dim ClsHvr As New clsGblSearch.ELMEVEX_BranchType
        Dim strCustTag As String
        strCustTag = TextBoxCustomer.Tag.ToString
        If Not (strCustTag.Contains(",")) Then
            If Not (Val(TextBoxCustomer.Tag) = 0) Then
                crit = " And TBM.Customer_Id=" & Val(TextBoxCustomer.Tag)
            Else
                MsgBox(Global_SelectCustomer_Message, MsgBoxStyle.Information)
                TextBoxCustomer.Focus()
                Exit Sub
            End If
        End If
        Try
            ClsHvr = TBSearch.ELMEVEX_BranchHelp(Trim(TextBoxbranch.Text), crit)
            If ClsHvr.Ret = True Then
                ' The id is stored before the name, both coming from the lookup result.
                TextBoxbranch.Tag = Val(ClsHvr.Branch_Id)
                TextBoxbranch.Text = Trim(ClsHvr.Branch_Name)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub TextBoxbranch_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxbranch.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Branch_Help1()
        End If
    End Sub

    Private Sub TextBoxbranch_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxbranch.KeyUp
        ' An emptied branch box resets its Tag to the number 0, in the same way as txtBranchName.
        If Len(TextBoxbranch.Text) = 0 Then
            TextBoxbranch.Text = ""
            TextBoxbranch.Tag = 0
        End If
    End Sub

    Private Sub BtnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExcel.Click
        Call Export_To_Excel()

    End Sub

    Private Sub ChkBranch_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChkBranch.CheckedChanged

    End Sub
End Class
End Namespace
