' Lists the company's uncancelled sales bills for a date range, optionally for one ledger, in a
' grid with a tick box on each row. It then exports the ticked bills to PDF, or exports them and
' mails them. Load reads the company/branch print parameters into shared fields, labels the grid
' and calls Init. Show Report runs LoadBills, which keeps each bill's id in its number cell.
' Export PDF and Send Mail both call ExportTicked, which hands each ticked id to Crystal_Print.
' Send Mail stores the exported paths in MailFiles and the sender's account in UserMailDetails, so
' Send works only after Send Mail has filled the panel.
Namespace ELMEVEX
Partial Public Class FormCustomSalesPrint
    Inherits System.Windows.Forms.Form

    ''' <summary>Reads the print settings Crystal_Print uses for this company and branch, then clears the screen.</summary>
    Private Sub FormCustomSalesPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Each value is looked up for the login's company and branch, once per opening of the
        ' screen; the upper-cased ones compare as capitals wherever they are tested.
        BranchAddressRequiredforPrint = UCase(gblParameterValue("BranchAddressRequiredforPrint", gblCompDet.CompanyId, gblBranchId))
        complogo = Trim(gblParameterValue("ChkCompanylogo", gblCompDet.CompanyId, gblBranchId))
        imageSeal = Trim(gblParameterValue("Chkimgseal", gblCompDet.CompanyId, gblBranchId))
        BannerImg = UCase(gblParameterValue("BannerImg", gblCompDet.CompanyId, gblBranchId))
        OtherDescRequiredForPrint = UCase(gblParameterValue("OtherDescRequiredForPrint", gblCompDet.CompanyId, gblBranchId))
        AddressReq = UCase(gblParameterValue("AddressReq", gblCompDet.CompanyId, gblBranchId))
        Prefix = UCase(gblParameterValue("Prefix", gblCompDet.CompanyId, gblBranchId))
        Invoice_Signature_Required = UCase(gblParameterValue("Invoice_Signature_Required", gblCompDet.CompanyId, gblBranchId))
        Dateandtimereq_Print = UCase(gblParameterValue("Dateandtimereq_Print", gblCompDet.CompanyId, gblBranchId))
        ThreedigitsReqinSales = UCase(gblParameterValue("ThreedigitsReqinSales", gblCompDet.CompanyId, gblBranchId))
        BankQrReq = Trim(gblParameterValue("BankQrReq", gblCompDet.CompanyId, gblBranchId))
        ' The combo starts on the format named by the PrintFormat parameter.
        CmbPrintFormat.Text = Trim(gblParameterValue("PrintFormat", gblCompDet.CompanyId, gblBranchId))
        ' The grid has exactly ColSel columns, so the tick column is the last one.
        GrdDetails.MaxCols = ColSel
        Dim Captions() As String = {"Bill No", "Bill Date", "Customer", "Net Amount", "Select"}
        ' Captions go into header row 0 by position, 1 to 5, while LoadBills writes cells through
        ' the COL constants. The headings line up only if those constants are 1 to 5 in this
        ' order.
        For i As Integer = 1 To Captions.Length
            GrdDetails.SetText(i, 0, Captions(i - 1))
        Next
        Init()
    End Sub

    ''' <summary>
    ''' Resets the filters to a fresh screen: both dates on the working date gDate and no ledger.
    ''' Blanking the Tag makes Val give 0, which LoadBills reads as "all customers"; the grid is
    ''' emptied.
    ''' </summary>
    Private Sub Init()
        DateTimePickerFromDate.Value = CDate(gDate)
        DateTimePickerToDate.Value = CDate(gDate)
        TextBoxCustomer.Text = ""
        TextBoxCustomer.Tag = ""
        GrdDetails.MaxRows = 0
    End Sub

    ''' <summary>The company's bills (of the ledger when one is picked) dated within the range, cancelled ones left out;
    ''' the bill id is kept in the bill number cell's CellTag.</summary>
    Private Sub LoadBills()
        ' An inverted range is refused before any query, with focus on the To date.
        If DateTimePickerToDate.Value.Date < DateTimePickerFromDate.Value.Date Then
            MsgBox("From date should be less than to Todate", MsgBoxStyle.OkOnly, Me.Text)
            DateTimePickerToDate.Focus()
            Exit Sub
        End If
        ' The To date is sent as the next midnight and compared with "<", so bills at any time on
        ' the To date count. For example, From 1st to 5th queries >= 1st 00:00 and < 6th 00:00. A
        ' Customer_Id of 0 turns off the ledger filter, a null Cancellation counts as not
        ' cancelled, and style 103 gives the date as dd/mm/yyyy text.
        Dim Ds As DataSet = ModMain.FillDatasetFromQuery("select H.Sales_Bill_Id,H.Sales_Bill_No,convert(char(10),H.Sales_Bill_Date,103) as Sales_Bill_Date,CM.Customer_Name,H.Net_Amount" &
            " from ELMEVEX_Sales_Bill_Header as H inner join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id=H.Customer_Id where isnull(H.Cancellation,'N')<>'Y' and H.Company_Id=@Company_Id" &
            " and (@Customer_Id=0 or H.Customer_Id=@Customer_Id) and H.Sales_Bill_Date>=@FromDate and H.Sales_Bill_Date<@ToDate order by H.Sales_Bill_Date,H.Sales_Bill_No", {
            New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompId)},
            New WovenServ.SqlParameter With {.ParameterName = "@Customer_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxCustomer.Tag)},
            New WovenServ.SqlParameter With {.ParameterName = "@FromDate", .DbType = WovenServ.DbType.DateTime, .Value = DateTimePickerFromDate.Value.Date},
            New WovenServ.SqlParameter With {.ParameterName = "@ToDate", .DbType = WovenServ.DbType.DateTime, .Value = DateTimePickerToDate.Value.Date.AddDays(1)}})
        ' The grid is emptied before the result is checked, so an empty search leaves no rows from
        ' the previous one.
        GrdDetails.MaxRows = 0
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 OrElse Ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' Data rows start at 1 because row 0 holds the captions.
        GrdDetails.MaxRows = Ds.Tables(0).Rows.Count
        For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
            With Ds.Tables(0).Rows(i)
                GrdDetails.Row = i + 1
                ' The bill id rides in the number cell's CellTag; ExportTicked reads it from
                ' there. The number is trimmed here, so the file name built later matches the text
                ' passed to Crystal_Print.
                GrdDetails.Col = COLBillNo : GrdDetails.Text = Trim(.Item("Sales_Bill_No").ToString) : GrdDetails.CellTag = Val(.Item("Sales_Bill_Id").ToString)
                GrdDetails.Col = COLBillDate : GrdDetails.Text = Trim(.Item("Sales_Bill_Date").ToString)
                GrdDetails.Col = COLCustomer : GrdDetails.Text = Trim(.Item("Customer_Name").ToString)
                GrdDetails.Col = COLNetAmount : GrdDetails.Text = Format(Val(.Item("Net_Amount").ToString), Gen_Roundoff_Format)
                ' The tick cell starts unticked, so its Value reads 0 until the user checks it.
                GrdDetails.Col = ColSel : GrdDetails.CellType = FPSpreadADO.CellTypeConstants.CellTypeCheckBox
            End With
        Next
    End Sub

    ''' <summary>Exports each ticked bill through Crystal_Print as a PDF named by its number in pdf_Directory; returns the files.</summary>
    Private Function ExportTicked() As List(Of String)
        ' Walks every grid row and skips those whose tick Value is 0.
        Dim Files As New List(Of String)
        For i As Integer = 1 To GrdDetails.MaxRows
            GrdDetails.Row = i : GrdDetails.Col = ColSel
            If Val(GrdDetails.Value) = 0 Then Continue For
            GrdDetails.Col = COLBillNo
            ' Crystal_Print does the export for one bill, given its id and its number.
            Crystal_Print(Val(GrdDetails.CellTag), "", GrdDetails.Text)
            ' The path is built from the bill number, with no check that the file exists.
            Files.Add(pdf_Directory & "\" & Trim(GrdDetails.Text) & ".pdf")
        Next
        ' With nothing ticked the list comes back empty, and both callers stop on Count = 0.
        If Files.Count = 0 Then MsgBox("Please Select the Bill", MsgBoxStyle.Information, Me.Text)
        Return Files
    End Function

    Private Sub ExportPdf()
        If ExportTicked().Count > 0 Then MsgBox("PDF Exported to " & pdf_Directory, MsgBoxStyle.Information, Me.Text)
    End Sub

    ''' <summary>The ticked bills' PDFs that Send Mail exported, attached by Send.</summary>
    Private MailFiles As New List(Of String)

    ''' <summary>Send Mail, as the report viewer's Mail: exports the ticked bills, then shows the mail panel with the company's
    ''' address as From and the bill's To, CC and subject that Crystal_Print keeps.</summary>
    Private Sub ButtonEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEmail.Click
        ' Each press exports again and replaces the previous list, so the attachments always match
        ' the current ticks.
        MailFiles = ExportTicked()
        If MailFiles.Count = 0 Then Exit Sub
        ' The panel opens before the account check, so a user without mail settings sees it with
        ' labelError showing and the fields left as they were.
        panelMail.Visible = True : panelMail.Enabled = True
        UserMailDetails = frmCryReport.GetUserEmailDetails(0)
        labelError.Visible = UserMailDetails.EmailPassword Is Nothing
        If labelError.Visible Then Exit Sub
        textBoxFrom.Text = UserMailDetails.Emailid
        ' These shared fields hold whatever Crystal_Print left in them after the last ticked bill.
        textBoxTo.Text = Tomail : textBoxCC.Text = Ccmail : textBoxSubject.Text = Subjectmail
        ' The line breaks here become <br/> when Send builds the HTML body.
        textBoxBody.Text = "Dear Sir/Madam, " & vbNewLine & vbNewLine & "Hope you are doing good." & vbNewLine &
            "Thank you for your business,Please find the attachment which can be viewed , printed and downloaded." & vbNewLine & vbNewLine & "Thanks and Regards" & vbNewLine & gblCompDet.Company
        panelMail.BringToFront()
    End Sub

    ''' <summary>Send: the exported bills and the file picked under Ref. Attachment, through the report viewer's SendEmailAttachment_New.</summary>
    Private Sub buttonSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonSend.Click
        ' To and subject are required, and the user must confirm before anything is sent.
        If Trim(textBoxTo.Text) = "" Then MessageBox.Show("Please Enter To Mail Id") : textBoxTo.Focus() : Exit Sub
        If Trim(textBoxSubject.Text) = "" Then MessageBox.Show("Please Enter Mail Subject") : textBoxSubject.Focus() : Exit Sub
        If MsgBox("Do You Want Send Mail....?", MsgBoxStyle.YesNo, Me.Text) <> MsgBoxResult.Yes Then Exit Sub
        ' DoEvents lets the "sending" panel paint before the blocking send call.
        panelMessage.Visible = True
        Application.DoEvents()
        Dim Result As String = frmCryReport.SendEmailAttachment_New(UserMailDetails.Emailid, UserMailDetails.EmailPassword, UserMailDetails.SMTPServer, UserMailDetails.SMTPPort,
            Trim(textBoxSubject.Text), Replace(Trim(textBoxBody.Text), vbNewLine, "<br/>"), Trim(textBoxTo.Text).Split(";"c), Trim(textBoxCC.Text).Split(";"c),
            UserMailDetails.SSLRequired, True, MailFiles.Concat({Trim(txtAttach.Text)}).ToArray())
        ' The message panel hides whatever the outcome.
        panelMessage.Visible = False
        ' The reply is plain text: "Successfully" closes the panel, the empty-string text points
        ' to the mail configuration, and any other reply is shown as it is.
        If Result.Contains("Successfully") Then
            MessageBox.Show("Mail Sent Successfully")
            panelMail.Visible = False : panelMail.Enabled = False
        ElseIf Result.Contains("This property cannot be set to an empty string") Then
            MessageBox.Show("Please Check Mail Configuration", "Mail Alert")
        Else
            MessageBox.Show(Result, "Mail Alert")
        End If
    End Sub

    ''' <summary>
    ''' The close icon only hides the panel; MailFiles keeps the exported paths until the next Send
    ''' Mail.
    ''' </summary>
    Private Sub pictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictureBox3.Click
        panelMail.Visible = False : panelMail.Enabled = False
    End Sub

    Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click
        ' Clears subject and addresses only; the body and the picked attachment stay.
        textBoxSubject.Text = "" : textBoxTo.Text = "" : textBoxCC.Text = ""
    End Sub

    Private Sub BtnAttach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAttach.Click
        ' Only the six listed Excel, Word, JPEG and PNG types are offered.
        Dim Dialog As New OpenFileDialog With {.Title = "Open File Dialog", .RestoreDirectory = True,
            .Filter = "Excel 97-2003 Workbook (*.xls)|*.xls|Excel Workbook (*.xlsx)|*.xlsx|Word 97-2003 Document (*.doc)|*.doc|Word Document (*.docx)|*.docx|Jpeg (*.jpg)|*.jpg|PNG File(*.png)|*.png"}
        If Dialog.ShowDialog() = DialogResult.OK Then txtAttach.Text = Dialog.FileName
    End Sub

    Private Sub lblAttacheCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAttacheCancel.Click
        txtAttach.Text = ""
    End Sub

    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        LoadBills()
    End Sub

    Private Sub ButtonExportPdf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportPdf.Click
        ExportPdf()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        ' Cancel resets the filters and the grid, but leaves the mail panel and MailFiles as they
        ' are.
        Init()
    End Sub

    Private Sub TextBoxCustomer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomer.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            ' The help searches by the typed text among active ledgers. Only a confirmed pick sets
            ' the id that LoadBills filters on.
            Dim Help As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch().LedgerHelp(Trim(TextBoxCustomer.Text), " and tc.Active = 'Y'")
            If Help.Ret = True Then TextBoxCustomer.Text = Trim(Help.Customer_Name) : TextBoxCustomer.Tag = Val(Help.Customer_Id)
        End If
    End Sub

    Private Sub TextBoxCustomer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomer.KeyUp
        ' Emptying the box drops the picked id, so the next search covers all customers.
        If Len(TextBoxCustomer.Text) = 0 Then TextBoxCustomer.Tag = ""
    End Sub

    Private Sub FormCustomSalesPrint_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is routed through Esc_FormClosing with the screen's caption.
        modCommon.Esc_FormClosing(e, Me, Me.Text)
    End Sub

    Private Sub FormCustomSalesPrint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>A minimized window takes the tool-window border; restored, the sizable one.</summary>
    Private Sub FormCustomSalesPrint_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' BorderForWindowState sets the border for the current window state.
        BorderForWindowState(Me)
    End Sub

End Class
End Namespace
