' Shows an RDLC report in a ReportViewer and lets the user mail it as a PDF attachment from a mail
' panel on the form. Clicking picMail loads the company's SMTP settings into UserMailDetails and
' fills the panel from the public properties the caller set, optionally adding account details
' from CheckCustomerTOMPG. buttonSend validates the fields and renders the current report to a PDF
' under pdf_Directory with CreatePDF. It then turns the body lines into HTML table rows and passes
' everything to SendEmailAttachment_New, whose returned string decides which message the user
' sees. UserMailDetails is only filled by picMail_Click, so the panel must be opened that way
' before sending; UploadFile and UploadFiles separately copy a file under 4 MB into a folder below
' the start-up path.
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.IO
Imports System.Text
Imports System.Net
Imports System.Net.Mail
Imports System.Xml
Imports System.Data.SqlClient
Namespace ELMEVEX
Public Class frmRDLCReportViewer
    ''' <summary>
    ''' Folder relative to Application.StartupPath that UploadFiles writes into; the leading and
    ''' trailing slashes let it sit directly between the start-up path and a file name.
    ''' </summary>
    Public Storagelocation As String = "/TransientStorage/"
    ''' <summary>
    ''' Subfolder that CheckFolder creates below pdf_Directory; the PDF itself is written directly
    ''' into pdf_Directory, not into this subfolder.
    ''' </summary>
    Public FileContent As String = "/FileContent"
    ''' <summary>
    ''' Copied into textBoxTo when the mail panel opens; SendMail splits the box on ';', so several
    ''' addresses may be given that way.
    ''' </summary>
    Public Property Tomail As String
    Public Property Ccmail As String
    Public Property BranchName As String
    Public Property MailSubject As String
    Public Property SupplierMobile As String
    Public Property BodyContent As String
    Public Property MailType As String
    ''' <summary>
    ''' Chooses the PDF name in CreatePDF: "Customer" and "Supplier" get their own names, and any
    ''' other value, including Nothing, gives File.pdf.
    ''' </summary>
    Public Property FileType As String
    ''' <summary>
    ''' Kept as a string in _LedgerId and converted on every read; for example, setting 42 stores
    ''' "42" and reading gives 42 again. picMail_Click passes it to CheckCustomerTOMPG.
    ''' </summary>
    Public Property LedgerId As Integer
        Get
            Return CInt(_LedgerId)
        End Get
        Set(value As Integer)
            _LedgerId = CStr(value)
        End Set
    End Property
    Dim _LedgerId As String
    ''' <summary>
    ''' Renders whatever report definition and data sources the caller placed on ReportViewer1
    ''' before showing the form.
    ''' </summary>
    Private Sub frmRDLCReportViewer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.ReportViewer1.RefreshReport()
    End Sub
    Dim m_currentPageIndex As Integer
    Dim m_streams As IList(Of Stream)
    ''' <summary>
    ''' Filled by picMail_Click and read by SendMail for the sender, password, server, port and SSL
    ''' flag.
    ''' </summary>
    Public UserMailDetails As clsGblSearch.ELMEVEX_UserType
    ''' <summary>
    ''' Reads the mail account for the company in gblCompDet.CompanyId from ELMEVEX_COMPANY_MST.
    ''' Returns Nothing when no dataset or row comes back. If converting a column throws, it returns
    ''' the object filled up to that column.
    ''' </summary>
    Public Shared Function GetUserEmailDetails(ByVal CompanyId As Int64) As clsGblSearch.ELMEVEX_UserType
        Dim lRetunDS As String = Nothing
        Dim xmlDoc As New XmlDocument
        Dim nPrQty As Decimal = 0
        Dim objWovenService As New ELMEVEX.WovenServ.WovenService
        Dim objELMEVEX_TranMembers As clsGblSearch.ELMEVEX_UserType = New clsGblSearch.ELMEVEX_UserType
        Dim objDataSet As New DataSet
        Dim objDataTable As DataTable = New DataTable
        Try
            Dim strBuilder As System.Text.StringBuilder = New System.Text.StringBuilder
            strBuilder.Append(" select EmailId,mailpassword,SMTPServer,SMTPPort,SSLRequired,CCEmailId from ELMEVEX_COMPANY_MST where Company_Id=")
            strBuilder.Append(gblCompDet.CompanyId)
            objDataSet = ExecuteQuery(strBuilder.ToString)
            If objDataSet Is Nothing Then
                Return Nothing
            ElseIf objDataSet.Tables(0).Rows.Count = 0 Then
                Return Nothing
            End If
            If objDataSet.Tables.Count > 0 Then
                objDataTable = objDataSet.Tables(0)
                Dim objDataRow As DataRow
                objDataRow = objDataTable.Rows(0)
                Dim objClsGblSearch As New clsGblSearch
                objELMEVEX_TranMembers.Emailid = Trim(objDataRow.Item("Emailid"))
                objELMEVEX_TranMembers.EmailPassword = Trim(objDataRow.Item("mailPassword"))
                objELMEVEX_TranMembers.SMTPServer = Trim(objDataRow.Item("SMTPServer"))
                ' Convert.ToInt64 and Convert.ToBoolean throw on values they cannot convert; the
                ' Catch then returns the fields read so far.
                objELMEVEX_TranMembers.SMTPPort = Convert.ToInt64(objDataRow.Item("SMTPPort"))
                objELMEVEX_TranMembers.SSLRequired = Convert.ToBoolean(objDataRow.Item("SSLRequired"))
                objELMEVEX_TranMembers.CC_EmailId = Trim(objDataRow.Item("CCEmailId"))
            End If
        Catch ex As Exception
            Return objELMEVEX_TranMembers
        End Try
        Return objELMEVEX_TranMembers
    End Function
    ''' <summary>
    ''' Returns True unless To or Subject is blank. Only space characters are trimmed, and CC and
    ''' body are not checked. Focus moves to the first blank field when it is enabled.
    ''' </summary>
    Public Function Validatetosendmail() As Boolean
        Validatetosendmail = True
        If textBoxTo.Text.Trim(" "c) = "" Then

            MessageBox.Show("Please Enter To Mail Id")
            If textBoxTo.Enabled Then textBoxTo.Focus()
            Return False
        End If
        If textBoxSubject.Text.Trim(" "c) = "" Then

            MessageBox.Show("Please Enter Mail Subject")

            If textBoxSubject.Enabled Then textBoxSubject.Focus()
            Return False
        End If
    End Function
    ''' <summary>
    ''' Opens the mail panel and prefills From, To, CC, Subject and Body; any exception is shown in
    ''' labelError instead of escaping.
    ''' </summary>
    Private Sub picMail_Click(sender As Object, e As EventArgs) Handles picMail.Click
        Try
            panelMail.Visible = True
            panelMail.Enabled = True
            UserMailDetails = GetUserEmailDetails(0)
            ' A missing password is treated as an unconfigured account: labelError is shown and
            ' the fields stay as they were.
            If UserMailDetails.EmailPassword Is Nothing Then
                labelError.Visible = True
            Else
                Me.textBoxFrom.Text = UserMailDetails.Emailid
                Me.textBoxTo.Text = Tomail
                Dim CCMail As String = UserMailDetails.CC_EmailId
                Me.textBoxCC.Text = CCMail
                Me.textBoxSubject.Text = MailSubject
                ' The body is plain lines joined by vbCrLf. SendMail later wraps each line in a
                ' table row, so HTML in these lines, such as the links below, reaches the
                ' recipient as markup.
                Dim Body As String = "Dear Sir/Madam, " & vbCrLf & vbCrLf & "Hope you are doing good." & vbCrLf & "Thank you for your business,Please find the attachment which can be viewed , printed and downloaded."
                ' The block is added only when CheckCompanyTOMSPG returns exactly "Y"; its
                ' fallback "N" skips it.
                If CheckCompanyTOMSPG(0) = "Y" Then
                    ' Result is typed Object, so Ret, enable_mis and the rest resolve at run time.
                    ' When CheckCustomerTOMPG returns Nothing because no row matched, reading
                    ' Result.Ret throws and the Catch shows its message.
                    Dim Result As Object = CheckCustomerTOMPG(Val(LedgerId))
                    If Result.Ret = True Then
                        Dim emailid As String
                        Dim CusAccPassWord As String
                        Dim LoginLink As String = Nothing
                        If Result.enable_mis = "Y" Then
                            ' Address and password are HTML-encoded because they are placed raw
                            ' into the HTML body; the URL goes into the anchor unencoded.
                            emailid = WebUtility.HtmlEncode(Result.EmailId)
                            CusAccPassWord = WebUtility.HtmlEncode(Result.CusAccPassWord)
                            LoginLink = "<a href='" & Result.TOMSPG_URL & "'>Click here to login</a><br/><br/>"
                        Else
                            emailid = WebUtility.HtmlEncode(Result.EmailId)
                            CusAccPassWord = "<a href='" & Result.TOMSPG_URL & "'>Click here to Sign up</a><br/><br/>"
                        End If
                        Dim TOMPG_Body As String = vbCrLf _
                        & vbCrLf & "Explore the full potential of the TOMPG portal with the credentials provided below." _
                        & vbCrLf & vbCrLf & " Username : " & emailid & vbCrLf _
                        & vbCrLf & " Password : " & CusAccPassWord & vbCrLf _
                        & vbCrLf & LoginLink
                        Body = Body & TOMPG_Body
                    End If
                End If

                Body = Body & vbCrLf _
                    & vbCrLf & "Thanks and Regards" _
                    & vbCrLf & gblCompDet.Company
                Me.textBoxBody.Text = Body
                CheckBoxAddSignature.Checked = True
                panelMail.BringToFront()
            End If
        Catch ex As Exception
            labelError.Text = ex.Message
            labelError.Visible = True
        End Try
    End Sub

    ''' <summary>
    ''' Runs USPCheckCustomerTOMPG through the web service with the ledger id as one Int64 parameter
    ''' and maps the first row. Returns Nothing when there is no row. Ret becomes True only after
    ''' every column is read, so an object returned from the Catch keeps Ret at its default and
    ''' picMail_Click skips the block.
    ''' </summary>
    Public Shared Function CheckCustomerTOMPG(ByVal LedgerId As Int64) As clsGblSearch.ELMEVEX_TOMPGCustomerType
        Dim retDS As String = Nothing
        Dim xmlDoc As New XmlDocument
        Dim nPrQty As Decimal = 0
        Dim objWovenService As New ELMEVEX.WovenServ.WovenService
        Dim objELMEVEX_TranMembers As New clsGblSearch.ELMEVEX_TOMPGCustomerType
        Dim objDataSet As New DataSet
        Dim objDataTable As New DataTable
        Dim objParam As New ELMEVEX.WovenServ.SqlParameter
        Try

            objParam.ParameterName = "@LedgerId"
            objParam.DbType = ELMEVEX.WovenServ.DbType.Int64
            objParam.Value = LedgerId
            ' The service returns the dataset as XML, which GetDataSet turns back into a DataSet.
            retDS = objWovenService.FillDatasetFromProcedure("USPCheckCustomerTOMPG", New ELMEVEX.WovenServ.SqlParameter() {objParam}).OuterXml

            objDataSet = GetDataSet(retDS, "")
            If objDataSet Is Nothing Then
                Return Nothing
            ElseIf objDataSet.Tables(0).Rows.Count = 0 Then
                Return Nothing
            End If
            If objDataSet.Tables.Count > 0 Then
                objDataTable = objDataSet.Tables(0)
                Dim objDataRow As DataRow
                objDataRow = objDataTable.Rows(0)
                Dim objClsGblSearch As New clsGblSearch
                objELMEVEX_TranMembers.companyaccessid = Convert.ToInt64(objDataRow.Item("companyaccessid"))
                objELMEVEX_TranMembers.cusaccessid = Convert.ToInt64(objDataRow.Item("cusaccessid"))
                objELMEVEX_TranMembers.customer_id = Convert.ToInt64(objDataRow.Item("customer_id"))
                objELMEVEX_TranMembers.CusAccPassWord = Trim(objDataRow.Item("CusAccPassWord"))
                objELMEVEX_TranMembers.EmailId = Trim(objDataRow.Item("EmailId"))
                objELMEVEX_TranMembers.enable_approval = Trim(objDataRow.Item("enable_approval"))
                objELMEVEX_TranMembers.enable_branch = Trim(objDataRow.Item("enable_branch"))
                objELMEVEX_TranMembers.enable_mis = Trim(objDataRow.Item("enable_mis"))
                objELMEVEX_TranMembers.enable_po = Trim(objDataRow.Item("enable_po"))
                objELMEVEX_TranMembers.enable_inventory = Trim(objDataRow.Item("enable_inventory"))
                objELMEVEX_TranMembers.TOMSPG_URL = Trim(objDataRow.Item("TOMSPG_URL"))
                objELMEVEX_TranMembers.Ret = True
            End If
        Catch ex As Exception
            Return objELMEVEX_TranMembers
        End Try
        Return objELMEVEX_TranMembers
    End Function
    ''' <summary>
    ''' Returns the trimmed enable_tompg flag for gblCompId, or "N" when there is no row or any
    ''' error occurs; callers compare only against "Y".
    ''' </summary>
    Public Shared Function CheckCompanyTOMSPG(ByVal CompanyId As Int64) As String
        Dim objWovenService As New WovenServ.WovenService
        Dim Retstring As String = "N"
        Dim query As String = "select enable_tompg from tompg_company_acc_spec as TCA inner join elmevex_company_mst AS CM on CM.Company_Id=TCA.Company_Id WHERE CM.COMPANY_ID = " & gblCompId
        Try
            Dim retDS As String = objWovenService.ExecuteQuery(query).OuterXml
            Dim objData As DataSet = GetDataSet(retDS, "")
            If objData.Tables(0).Rows.Count = 0 Then
                Return Retstring
            Else
                Retstring = Trim(objData.Tables(0).Rows(0).Item("enable_tompg"))
                Return Retstring
            End If

        Catch ex As Exception
            Return Retstring
        End Try
    End Function
    Private Sub buttonSend_Click(sender As Object, e As EventArgs) Handles buttonSend.Click
        ' Validation runs first, then a Yes/No confirmation; answering No leaves everything
        ' untouched.
        If Validatetosendmail() Then
            If MsgBox("Do You Want Send Mail....?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                SendMail()
            End If
        End If
    End Sub
    Private Sub SendMail()
        Try
            ' DoEvents lets the message panel paint before the PDF rendering and SMTP send block
            ' the UI thread.
            panelMessage.Visible = True
            Application.DoEvents()
            Dim MailString As String = String.Empty
            Dim AttachmentPath(0) As String
            Dim Attachments(2) As String
            Dim AttachmentAvailable As Boolean = False
            Dim toAddress() As String
            Dim CCAddress() As String
            Dim ToList As String = String.Empty
            Dim CCList As String = String.Empty
            Dim SubJect As String = String.Empty
            Dim MailBody As String = String.Empty
            Dim objService As New ELMEVEX.WovenServ.WovenService
            ' CreatePDF has already shown its own error when it returns an empty string, so
            ' SendMail only hides the panel and stops.
            AttachmentPath(0) = CreatePDF()
            If AttachmentPath(0) = String.Empty Then
                panelMessage.Visible = False
                Exit Sub
            End If
            ToList = Trim(textBoxTo.Text)
            If ToList.Contains(";") Then
                toAddress = ToList.Split(";"c)
            Else
                ReDim toAddress(0)
                toAddress(0) = ToList
            End If
            CCList = Trim(textBoxCC.Text)
            If CCList.Contains(";") Then
                CCAddress = CCList.Split(";"c)
            Else
                ReDim CCAddress(0)
                CCAddress(0) = CCList
            End If
            SubJect = Trim(textBoxSubject.Text)
            MailBody = Trim(textBoxBody.Text)
            ' Each body line becomes one table row, and blank lines become empty rows to keep the
            ' spacing. The trimmed MailBody is not what gets sent.
            Dim noOfLines As Integer = textBoxBody.Lines.Length()
            Dim MailHTL As New System.Text.StringBuilder
            For i As Integer = 0 To noOfLines - 1
                If Trim(textBoxBody.Lines(i)) = "" Then
                    MailHTL.AppendLine("<tr><td></td></tr>")
                Else
                    MailHTL.AppendLine("<tr><td>")
                    MailHTL.AppendLine(textBoxBody.Lines(i).ToString)
                    MailHTL.AppendLine("</td></tr>")
                End If
            Next

            Dim MailResult As String = ""

            ' The attachment flag is passed as True, so the HTML goes in as an alternate view
            ' alongside the PDF.
            MailResult = SendEmailAttachment_New(UserMailDetails.Emailid, UserMailDetails.EmailPassword, UserMailDetails.SMTPServer, UserMailDetails.SMTPPort, SubJect, MailHTL.ToString, toAddress, CCAddress, UserMailDetails.SSLRequired, True, AttachmentPath)
            ' SendEmailAttachment_New returns the literal "Mail Sent Sucessfully" on success and
            ' an exception message otherwise, so this spelling is what tells them apart; both
            ' strings must change together.
            If MailResult.Contains("Sucessfully") Then
                MessageBox.Show("Mail Sent Sucessfully")
                panelMail.Visible = False
                panelMail.Enabled = False
                ' ClearControls empties To, Subject and Body but keeps From and CC.
                ClearControls()
            ElseIf MailResult.Contains("This property cannot be set to an empty string") Then
                MessageBox.Show("Please Check Mail Configuration", "Mail Alert")
            Else
                MessageBox.Show(MailResult, "Mail Alert")
            End If

        Catch ex As Exception
            Throw ex
        End Try
        panelMessage.Visible = False
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Builds and sends one message and returns either the success string or the text of any
    ''' exception, including a FormatException from a malformed address, instead of throwing.
    ''' </summary>
    Public Function SendEmailAttachment_New(FromMail As String, Password As String, SMTPServer As String, SMTPPort As Integer, Subject As String, MailBody As String,
        toAddress() As String, CCAddress() As String, SSLRequired As Boolean, AttachmentAvailable As Boolean, ServiceAttachmentPath() As String) As String
        Try
            Dim SMTPClient As New SmtpClient
            Dim MailSent As Boolean = True
            SMTPClient.Host = SMTPServer
            SMTPClient.Port = SMTPPort
            SMTPClient.EnableSsl = SSLRequired
            SMTPClient.Credentials =
                                New System.Net.NetworkCredential(FromMail, Password)
            ' Mono's SmtpClient takes no delivery method or pickup folder from the config's smtp settings: they are set here.
            Dim Config = TryCast(System.Configuration.ConfigurationManager.GetSection("system.net/mailSettings/smtp"), System.Net.Configuration.SmtpSection)
            If Config IsNot Nothing AndAlso Config.DeliveryMethod = SmtpDeliveryMethod.SpecifiedPickupDirectory Then SMTPClient.DeliveryMethod = Config.DeliveryMethod : SMTPClient.PickupDirectoryLocation = Config.SpecifiedPickupDirectory.PickupDirectoryLocation
            Dim msg As System.Net.Mail.MailMessage = New System.Net.Mail.MailMessage
            ' With attachments, the body goes only into an HTML alternate view; otherwise it is
            ' set as msg.Body.
            If AttachmentAvailable = True AndAlso ServiceAttachmentPath.Length > 0 Then
                Dim av1 As AlternateView = AlternateView.CreateAlternateViewFromString(MailBody, Nothing, System.Net.Mime.MediaTypeNames.Text.Html)
                msg.From = New System.Net.Mail.MailAddress(FromMail)
                For i As Integer = 0 To toAddress.Length - 1
                    ' Entries left empty by a trailing semicolon or a blank box are skipped.
                    If toAddress(i).Length > 0 Then
                        msg.To.Add(New System.Net.Mail.MailAddress(toAddress(i)))
                    End If
                Next
                For i As Integer = 0 To CCAddress.Length - 1
                    If CCAddress(i).Length > 0 Then
                        msg.CC.Add(New System.Net.Mail.MailAddress(CCAddress(i)))
                    End If
                Next
                msg.Subject = Subject
                msg.IsBodyHtml = True
                For i As Integer = 0 To ServiceAttachmentPath.Length - 1
                    ' VB string comparison treats Nothing as "", so each check rejects both a null
                    ' path and an empty one.
                    If Not (ServiceAttachmentPath(i) = Nothing) And Not (ServiceAttachmentPath(i) = "") Then
                        msg.Attachments.Add(New Attachment(ServiceAttachmentPath(i)))
                    End If
                Next
                msg.AlternateViews.Add(av1)
            Else
                msg.From = New System.Net.Mail.MailAddress(FromMail)
                For i As Integer = 0 To toAddress.Length - 1
                    If toAddress(i).Length > 0 Then
                        msg.To.Add(New System.Net.Mail.MailAddress(toAddress(i)))
                    End If
                Next
                For i As Integer = 0 To CCAddress.Length - 1
                    If CCAddress(i).Length > 0 Then
                        msg.CC.Add(New System.Net.Mail.MailAddress(CCAddress(i)))
                    End If
                Next
                msg.Subject = Subject
                msg.Body = MailBody
                msg.IsBodyHtml = True
            End If

            ' On a failed send the message is disposed and the exception rethrown, so the outer
            ' Catch returns its text.
            Try
                SMTPClient.Send(msg)
            Catch
                msg.Dispose()
                Throw
            End Try
            ' An Integer compared with Nothing compares with 0, so this tests for any attachment;
            ' disposing them releases the attached files.
            If msg.Attachments.Count <> Nothing Then
                For i As Integer = 0 To msg.Attachments.Count - 1
                    If Not (ServiceAttachmentPath(i) = Nothing) And Not (ServiceAttachmentPath(i) = "") Then
                        msg.Attachments(i).Dispose()
                    End If
                Next
            End If
            msg.Dispose()
            Return "Mail Sent Sucessfully"
        Catch ex As Exception
            Return ex.Message
        End Try

    End Function
    ''' <summary>
    ''' Deletes FilePath only when pdf_Directory exists and the file is present; otherwise does
    ''' nothing.
    ''' </summary>
    Private Sub DeleteLocalFile(FilePath As String)
        If Not Directory.Exists(pdf_Directory) Then
        Else
            If File.Exists(FilePath) Then
                File.Delete(FilePath)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Directory.CreateDirectory also creates missing parents, so after this pdf_Directory exists
    ''' for CreatePDF to write into.
    ''' </summary>
    Private Sub CheckFolder()
        If Not Directory.Exists(pdf_Directory & FileContent) Then
            Directory.CreateDirectory(pdf_Directory & FileContent)
        End If
    End Sub
    ''' <summary>
    ''' Renders ReportViewer1's local report as PDF and writes it under pdf_Directory with a name
    ''' chosen by FileType. Returns that path, or an empty string after showing the error.
    ''' </summary>
    Private Function CreatePDF() As String


        CheckFolder()
        Dim fileName As String = String.Empty
        Dim Extension As String = ""
        If FileType = "Customer" Then
            fileName = pdf_Directory & "\Customer_Accounts.pdf"
        ElseIf FileType = "Supplier" Then
            fileName = pdf_Directory & "\Supplier_Accounts.pdf"
        Else
            fileName = pdf_Directory & "\File.pdf"
        End If
        Try

            Dim warnings As Warning() = Nothing
            Dim streamids As String() = Nothing
            Dim mimeType As String = Nothing
            Dim encoding As String = Nothing
            Dim exten As String = Nothing
            Dim deviceInfo As String = Nothing
            Dim bytes As Byte()
            Dim report As New LocalReport

            ' SimplePageHeaders is passed as a PDF device-info setting to the renderer.
            deviceInfo = "<DeviceInfo><SimplePageHeaders>True</SimplePageHeaders></DeviceInfo>"
            bytes = ReportViewer1.LocalReport.Render("PDF", deviceInfo, mimeType, encoding, exten, streamids, warnings)

            Dim str As String = System.Text.Encoding.UTF8.GetString(bytes)
            Dim ms As New MemoryStream(bytes)

            Dim astring As String = bytes.ToString()
            ms.Seek(0, SeekOrigin.Begin)

            Dim txt As Byte()

            ' The dialog is never shown; its FileName only carries the chosen path to the
            ' FileStream.
            Dim sfg As New SaveFileDialog
            sfg.Filter = "*pdf files (*.pdf)|*.pdf"
            sfg.FilterIndex = 2
            sfg.RestoreDirectory = True

            sfg.FileName = fileName
            ' FileMode.Create truncates an existing file, so each send replaces the previous PDF
            ' of the same type.
            Dim fs As New FileStream(sfg.FileName, FileMode.Create)
            fs.Write(bytes, 0, bytes.Length)
            fs.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Mail Alert")
            Return String.Empty
        End Try

        Return fileName

    End Function
    ''' <summary>
    ''' Copies a file under the size limit into the transient storage folder. It returns the stored
    ''' bare name for the Quotation and DC forms, the original path for other forms, and an empty
    ''' string on refusal or error.
    ''' </summary>
    Public Function UploadFile(ByVal filename As String) As String
        ''upload files if available
        Dim objwoven As New WovenServ.WovenService
        Try
            Dim actualFileName As String = Path.GetFileName(filename)
            Dim ObjFile As New FileInfo(filename)
            Dim filesize As Long = ObjFile.Length
            ' The limit is decimal megabytes: 3,500,000 bytes gives 3.5 and is copied, while
            ' 4,000,000 gives 4.0 and is refused.
            Dim Sizeinmb As Double = Convert.ToDouble(ObjFile.Length / 1000000)
            If Sizeinmb < 4 Then
                Dim Stream As New FileStream(filename, FileMode.Open, _
                   FileAccess.Read)
                Dim reader As New BinaryReader(Stream)
                Dim bytes As Byte()
                ' The narrowing to Integer fits because the size is below 4,000,000 bytes here.
                bytes = reader.ReadBytes(CType(filesize, Integer))
                reader.Close()
                ' UploadFiles returns the bare file name, or an empty string if writing failed.
                Dim saveFilePath As String = UploadFiles(bytes, actualFileName)
                Stream.Close()
                Stream.Dispose()
                If FormName = "Quotation" Then
                    Return saveFilePath
                ElseIf FormName = "DC" Then
                    Return saveFilePath
                Else
                    Return filename
                End If
            Else
                MessageBox.Show("The file selected exceeds the size limit for uploads.", "File Size")
                Return String.Empty
            End If
        Catch ex As Exception
            Return String.Empty
        End Try
    End Function
    ''' <summary>
    ''' Hides the panel without clearing it; opening it again through picMail refills the fields.
    ''' </summary>
    Private Sub pictureBox3_Click(sender As Object, e As EventArgs) Handles pictureBox3.Click
        panelMail.Visible = False
        panelMail.Enabled = False
    End Sub
    Private Sub ClearControls()
        Me.textBoxSubject.Text = ""
        Me.textBoxBody.Text = ""
        Me.textBoxTo.Text = ""
    End Sub
    Private Sub button1_Click(sender As Object, e As EventArgs) Handles button1.Click
        ClearControls()
    End Sub

    ''' <summary>
    ''' Writes the bytes to Application.StartupPath &amp; Storagelocation &amp; fileName, creating
    ''' the folder if needed and overwriting a file of the same name. Returns the bare name, not the
    ''' full path, or an empty string on error.
    ''' </summary>
    Private Function UploadFiles(ByVal f As Byte(), ByVal fileName As String) As String
        Try
            Dim Stream As New MemoryStream(f)
            Dim pPath As String = Application.StartupPath & Storagelocation
            If Not Directory.Exists(Application.StartupPath & Storagelocation) Then
                Directory.CreateDirectory((Application.StartupPath & Storagelocation))
            End If
            Dim newFileStream As New FileStream((Application.StartupPath & Storagelocation) + fileName, FileMode.Create)

            Stream.WriteTo(newFileStream)
            Stream.Close()
            newFileStream.Close()
            newFileStream.Dispose()
            Return fileName
        Catch ex As Exception
            Return String.Empty
        End Try
    End Function
    Private Sub frmRDLCReportViewer_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Escape closes the whole form, not just the mail panel.
        If (e.KeyCode = Keys.Escape) Then
            Me.Close()
        End If
    End Sub
End Class
End Namespace
