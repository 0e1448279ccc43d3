' Backs a report window whose mail panel emails the exported document over SMTP. Clicking the mail
' icon loads the company's SMTP settings into UserMailDetails and prefills the recipients, subject
' and a greeting body. When both the company and the ledger are set up for TOMPG, it also appends
' portal credentials or a sign-up link. The send button validates the To and Subject boxes and
' asks for confirmation. SendMail then picks the PDF and extra attachments by FormName, turns each
' body line into an HTML table row and hands everything to SendEmailAttachment_New, whose returned
' text decides the message shown. Helpers copy picked files into a local transient folder, export
' a report to PDF and release COM objects.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO
Imports System.Linq
Imports System.Web.Services
Imports System.Xml
Imports System.Configuration
Imports System.Collections
Imports System.Web
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.Net.Mail
Imports System
Namespace ELMEVEX
Public Class frmCryReport

    ''' <summary>
    ''' Appended directly to Application.StartupPath, so the leading slash is what separates it from
    ''' the startup folder; UploadFiles creates this folder and writes copied files into it.
    ''' </summary>
    Public Storagelocation As String = "/TransientStorage/"
    ''' <summary>
    ''' Folder suffix under Application.StartupPath that CheckFolder creates before CreatePDF
    ''' exports a report.
    ''' </summary>
    Public FileContent As String = "/FileContent"
    ''' <summary>
    ''' The caller sets these before the mail panel opens; picMail_Click copies Tomail, Subjectmail
    ''' and Ccmail into the To, Subject and CC boxes.
    ''' </summary>
    Public Property Tomail As String
    Public Property Subjectmail As String
    Public Property Ccmail As String
    Private m_currentPageIndex As Int32
    Private m_streams As IList(Of Stream)
    ''' <summary>
    ''' State shared between the two clicks: picMail_Click fills it and SendMail reads its address,
    ''' password, server, port and SSL flag, so the mail panel must be opened before sending.
    ''' </summary>
    Public UserMailDetails As clsGblSearch.ELMEVEX_UserType
    Private cryRpt As New ReportDocument
    Private DueDate As String
    Private BranchAddressRequiredforPrint As String
    Public Property BranchName As String
    Public Property MailSubject As String
    Public Property SupplierMobile As String
    Public Property CRMQuote_Path As String
    Public Property CRMQuote_Img_Path As String
    Public Property BodyContent As String
    Public Property MailType As String
    ''' <summary>
    ''' Passed to CheckCustomerTOMPG to decide whether portal credentials go into the body; as an
    ''' Integer it is 0 until the caller sets it.
    ''' </summary>
    Public Property LedgerId As Integer
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private ws As Excel.Worksheet

#Region "Retrieve Authentication"
    ''' <summary>
    ''' Selects sender address, password, SMTP server, port and SSL flag from the company master row
    ''' whose Company_Id equals gblCompDet.CompanyId, and copies the first row into a new
    ''' ELMEVEX_UserType. A null dataset, no rows or any exception returns the object as it stood at
    ''' that point. picMail_Click checks EmailPassword for Nothing to tell whether the settings were
    ''' found.
    ''' </summary>
    Public Shared Function GetUserEmailDetails(ByVal CompanyId As Int64) As clsGblSearch.ELMEVEX_UserType
        Dim Passdata As Object
        Dim returnString As String = Nothing
        Dim xmlDoc As System.Xml.XmlDocument = New System.Xml.XmlDocument
        Dim ReturnObj As Object
        Dim ReturnCode As Decimal = 0
        Dim webService As New WovenServ.WovenService
        Dim StuffData As New clsGblSearch.ELMEVEX_UserType
        Dim ds As New DataSet
        Dim dt As New DataTable
        Try
            Dim SQL As New System.Text.StringBuilder()
            SQL.Append(" select EmailId,mailpassword,SMTPServer,SMTPPort,SSLRequired from ELMEVEX_COMPANY_MST where Company_Id=")
            SQL.Append(gblCompDet.CompanyId)
            ds = ExecuteQuery(SQL.ToString)
            If ds Is Nothing Then
                Return StuffData
            End If
            If ds.Tables(0).Rows.Count = 0 Then
                Return StuffData
            End If
            If ds.Tables.Count > 0 Then
                dt = ds.Tables(0)
                With dt.Rows(0)
                    Dim objCommon As New clsGblSearch
                    ' A DBNull in any of these columns makes the conversion throw, and the catch
                    ' then returns StuffData with only the fields assigned before the failing one.
                    StuffData.Emailid = Trim(.Item("Emailid"))
                    StuffData.EmailPassword = Trim(.Item("mailPassword"))
                    StuffData.SMTPServer = Trim(.Item("SMTPServer"))
                    StuffData.SMTPPort = Convert.ToInt64(.Item("SMTPPort"))
                    StuffData.SSLRequired = Convert.ToBoolean(.Item("SSLRequired"))
                End With
            End If
        Catch ex As Exception
            Return StuffData
        End Try
        Return StuffData
    End Function
#End Region
    ''' <summary>
    ''' Opens and prefills the mail panel. The body is built as plain text in textBoxBody, and
    ''' SendMail later converts it to HTML, so any anchor tags added here reach the recipient as
    ''' working links.
    ''' </summary>
    Private Sub picMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picMail.Click
        Dim CRMQUOTE_TOMSPG_Message As String
        Try

            panelMail.Visible = True
            panelMail.Enabled = True
            UserMailDetails = GetUserEmailDetails(0)

            ' When the settings lookup yielded no password, only the error label is shown and none
            ' of the boxes are prefilled.
            If UserMailDetails.EmailPassword Is Nothing Then
                labelError.Visible = True
            Else
                textBoxFrom.Text = UserMailDetails.Emailid
                textBoxTo.Text = Tomail
                textBoxSubject.Text = Subjectmail
                Dim CustomerTOMSPG As Object
                Dim UserMailId As String = UserMailDetails.Emailid
                textBoxCC.Text = Ccmail
                ' Greeting lines are joined with vbNewLine because SendMail splits the body by
                ' textBoxBody.Lines, and each line becomes its own table row in the HTML mail.
                Dim BodyMain As String = "Dear Sir/Madam, " & vbNewLine & vbNewLine &
                    "Hope you are doing good." & vbNewLine &
                     "Thank you for your business,Please find the attachment which can be viewed , printed and downloaded."

                '---------------tompg----------------

                If CheckCompanyTOMSPG() = "Y" Then

                    ' Portal text is added only when CheckCompanyTOMSPG returns exactly "Y" and
                    ' the ledger lookup read a row, which is the only path that sets Ret to True.
                    CustomerTOMSPG = CheckCustomerTOMPG(Val(LedgerId))

                    If CustomerTOMSPG.Ret = True Then
                        Dim UserMail, UserPass As String
                        If CustomerTOMSPG.enable_mis = "Y" Then
                            ' Encoded because the body is sent as HTML: a password such as x<y
                            ' becomes x&lt;y, so the reader sees the characters rather than broken
                            ' markup.
                            UserMail = System.Net.WebUtility.HtmlEncode(CustomerTOMSPG.EmailId)
                            UserPass = System.Net.WebUtility.HtmlEncode(CustomerTOMSPG.CusAccPassWord)

                            CRMQUOTE_TOMSPG_Message = "<a href='" & CustomerTOMSPG.TOMSPG_URL & "'>" & "Click here to login" & "</a>" & "<br/>" & "<br/>"
                        Else

                            ' Without the enable_mis flag no password is shown, and the Password
                            ' line carries a sign-up link instead.
                            UserMail = System.Net.WebUtility.HtmlEncode(CustomerTOMSPG.EmailId)
                            UserPass = "<a href='" & CustomerTOMSPG.TOMSPG_URL & "'>" & "Click here to Sign up" & "</a>" & "<br/>" & "<br/>"

                        End If


                        Dim CRMMailBody As String

                        ' With enable_mis "Y" this appends blank lines, the portal sentence, a
                        ' Username line, a Password line and then the login link; otherwise the
                        ' Password line holds the sign-up link and the trailing message variable
                        ' adds nothing.
                        CRMMailBody = vbNewLine & vbNewLine &
                        "Explore the full potential of the TOMPG portal with the credentials provided below." + vbNewLine +
                      vbNewLine & " Username : " & UserMail &
                     vbNewLine & vbNewLine & " Password : " & UserPass & vbNewLine + vbNewLine + CRMQUOTE_TOMSPG_Message

                        BodyMain &= CRMMailBody

                    End If

                End If
                '---------------tompg----------------
                BodyMain = BodyMain & vbNewLine & vbNewLine &
                       "Thanks and Regards" & vbNewLine & gblCompDet.Company
                ' The signature and company name always close the body, after any portal text.
                textBoxBody.Text = BodyMain
                ' Every listed form except DC reassigns Subjectmail, which the subject box already
                ' holds from above; a FormName outside the list keeps that earlier value.
                If FormName = "Quotation" = True Then
                    textBoxSubject.Text = Subjectmail
                ElseIf FormName = "DC" = True Then
                ElseIf FormName = "PurchaseOrder" = True Then
                    textBoxSubject.Text = Subjectmail
                ElseIf FormName = "PI" = True Then
                    textBoxSubject.Text = Subjectmail
                ElseIf FormName = "SO" = True Then
                    textBoxSubject.Text = Subjectmail
                ElseIf FormName = "Invoice" = True Then
                    textBoxSubject.Text = Subjectmail
                ElseIf FormName = "ItemReceipt" = True Then
                    textBoxSubject.Text = Subjectmail
                ElseIf FormName = "DebitNote" = True Then
                    textBoxSubject.Text = Subjectmail
                ElseIf FormName = "CreditNote" = True Then
                    textBoxSubject.Text = Subjectmail
                ElseIf FormName = "PurchaseIV" = True Then
                    textBoxSubject.Text = Subjectmail
                ElseIf FormName = "Chellan" = True Then
                    textBoxSubject.Text = Subjectmail
                ElseIf FormName = "CRMQuotation" = True Then
                    textBoxSubject.Text = Subjectmail
                ElseIf FormName = "Receipt" = True Then
                    textBoxSubject.Text = Subjectmail
                ElseIf FormName = "Payment" = True Then
                    textBoxSubject.Text = Subjectmail
                ElseIf FormName = "JournalVoucher" = True Then
                    textBoxSubject.Text = Subjectmail
                End If
                ' Reset to ticked each time the panel is opened.
                CheckBoxAddSignature.Checked = True

                Me.panelMail.BringToFront()
            End If
        Catch ex As Exception
            labelError.Text = ex.Message
            labelError.Visible = True
        End Try
    End Sub
    'check customer/supplier
#Region "Tompg Customer"
    ''' <summary>
    ''' Runs the stored procedure for one ledger and maps its first row into a TOMPG customer
    ''' record. Ret becomes True only after every column has been read, so callers can test Ret to
    ''' know whether the other fields are meaningful. No rows, a null dataset or any exception
    ''' returns the record as newly constructed.
    ''' </summary>
    Public Shared Function CheckCustomerTOMPG(LedgerId As Int64) As clsGblSearch.ELMEVEX_TOMPGCustomerType
        Dim Passdata As Object
        Dim returnString As String = Nothing
        Dim xmlDoc As System.Xml.XmlDocument = New System.Xml.XmlDocument
        Dim ReturnObj As Object
        Dim ReturnCode As Decimal = 0
        Dim webService As New WovenServ.WovenService
        Dim StuffData As New clsGblSearch.ELMEVEX_TOMPGCustomerType()
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim nparam1 As New WovenServ.SqlParameter()
        Try

            nparam1.ParameterName = "@LedgerId"
            nparam1.DbType = WovenServ.DbType.Int64
            nparam1.Value = LedgerId
            Passdata = {nparam1}
            ' The service returns the result set as XML, which GetDataSet turns back into a
            ' DataSet.
            returnString = webService.FillDatasetFromProcedure("USPCheckCustomerTOMPG", Passdata).OuterXml
            ds = GetDataSet(returnString)


            If ds Is Nothing Then
                Return StuffData
            End If
            If ds.Tables(0).Rows.Count = 0 Then
                Return StuffData
            End If
            If ds.Tables.Count > 0 Then
                dt = ds.Tables(0)
                With dt.Rows(0)
                    Dim objCommon As New clsGblSearch
                    StuffData.companyaccessid = Convert.ToInt64(.Item("companyaccessid"))
                    StuffData.cusaccessid = Convert.ToInt64(.Item("cusaccessid"))
                    StuffData.customer_id = Convert.ToInt64(.Item("customer_id"))
                    StuffData.CusAccPassWord = Trim(.Item("CusAccPassWord"))
                    StuffData.EmailId = Trim(.Item("EmailId"))
                    StuffData.enable_approval = Trim(.Item("enable_approval"))
                    StuffData.enable_branch = Trim(.Item("enable_branch"))
                    StuffData.enable_mis = Trim(.Item("enable_mis"))
                    StuffData.enable_po = Trim(.Item("enable_po"))
                    StuffData.enable_inventory = Trim(.Item("enable_inventory"))
                    StuffData.TOMSPG_URL = Trim(.Item("TOMSPG_URL"))
                    ' Set last, so a DBNull or conversion failure in any earlier column leaves Ret
                    ' unset.
                    StuffData.Ret = True

                End With
            End If
        Catch ex As Exception
            Return StuffData
        End Try
        Return StuffData
    End Function
#End Region
#Region " Check Company TOM PG Enable "

    ''' <summary>
    ''' Reads the enable_tompg flag for the company in gblCompId by joining the TOMPG company spec
    ''' table to the company master. It returns the trimmed flag from the first row and defaults to
    ''' "N" on no rows or on any error.
    ''' </summary>
    Public Shared Function CheckCompanyTOMSPG(Optional ByVal CompanyId As Int64 = 0) As String

        Dim CheckTOMPG As String
        CheckTOMPG = "N"

        Dim webService As New WovenServ.WovenService

        Dim checksql1 As String

        checksql1 = "select enable_tompg from tompg_company_acc_spec as TCA inner join elmevex_company_mst AS CM on CM.Company_Id=TCA.Company_Id " &
         "WHERE CM.COMPANY_ID = " & gblCompId

        Try
            Dim returnString As String = webService.ExecuteQuery(checksql1).OuterXml
            Dim ds As DataSet = GetDataSet(returnString)
            ' A null dataset or missing table throws here, and the catch returns the "N" default.
            If ds.Tables(0).Rows.Count > 0 Then
                CheckTOMPG = Trim(ds.Tables(0).Rows(0).Item("enable_tompg"))
                Return CheckTOMPG
            End If
        Catch ex As Exception
            Return CheckTOMPG

        End Try

        Return CheckTOMPG

    End Function
#End Region
    ''' <summary>
    ''' Clears only the subject and recipients; the body and the attachment path are kept.
    ''' </summary>
    Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click
        ClearControls()
    End Sub

    Private Sub ClearControls()
        textBoxSubject.Text = ""
        textBoxTo.Text = ""
        textBoxCC.Text = ""
    End Sub
    ''' <summary>
    ''' Hides the panel without clearing it; reopening through picMail_Click refills the boxes.
    ''' </summary>
    Private Sub pictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictureBox3.Click
        panelMail.Visible = False
        panelMail.Enabled = False
    End Sub
    ''' <summary>
    ''' Sends only after validation passes and the user confirms with Yes.
    ''' </summary>
    Private Sub buttonSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonSend.Click
        If Validatetosendmail() = True Then
            If MsgBox("Do You Want Send Mail....?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                SendMail()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Requires a To address first and then a subject, stopping at the first empty one; focus moves
    ''' to that box only when it is enabled.
    ''' </summary>
    Function Validatetosendmail() As Boolean
        Dim ValFlag As Boolean
        ValFlag = True
        ' Trim(" ") strips spaces only, so a box holding nothing but spaces counts as empty.
        If textBoxTo.Text.Trim(" ") = "" Then
            MessageBox.Show("Please Enter To Mail Id")
            If textBoxTo.Enabled = True Then
                textBoxTo.Focus()
            End If
            Return False
        ElseIf textBoxSubject.Text.Trim(" ") = "" Then
            MessageBox.Show("Please Enter Mail Subject")
            If textBoxSubject.Enabled = True Then
                textBoxSubject.Focus()
            End If
            Return False
        End If
        Return ValFlag
    End Function
    Private Sub SendMail()
        Try
            ' DoEvents lets the "sending" panel paint before the blocking SMTP call starts.
            panelMessage.Visible = True
            System.Windows.Forms.Application.DoEvents()

            ' Four slots (indices 0 to 3); slots left Nothing are skipped when attachments are
            ' added.
            Dim strAttach(3) As String
            Dim ChellanPDFPath As String = String.Empty
            Dim CheckPDFAttach As Boolean = False
            Dim toAddress As String()
            Dim CCAddress As String()
            Dim ToMailAddress As String = String.Empty
            Dim CCMailAddress As String = String.Empty
            Dim MailSubject As String = String.Empty
            Dim MailBody As String = String.Empty
            Dim Webservice As New WovenServ.WovenService
            ToMailAddress = Trim(textBoxTo.Text)
            If ToMailAddress.Contains(";") = True Then
                toAddress = ToMailAddress.Split(";")
            Else
                toAddress = New String(0) {}
                toAddress(0) = ToMailAddress
            End If
            CCMailAddress = Trim(textBoxCC.Text)
            If CCMailAddress.Contains(";") = True Then
                CCAddress = CCMailAddress.Split(";")
            Else
                CCAddress = New String(0) {}
                CCAddress(0) = CCMailAddress
            End If
            MailSubject = Trim(textBoxSubject.Text)
            MailBody = Trim(textBoxBody.Text)
            Dim XX As Integer
            ' Each line of the body box becomes one HTML row below.
            XX = textBoxBody.Lines.Length
            Dim MailContent As New System.Text.StringBuilder
            Dim U As Integer
            Dim RetValue As String
            ' Slot 0 is the exported PDF for this form under pdf_Directory, and slot 1 is the
            ' user's picked file. For example, FormName "Invoice" with an empty attachment box
            ' sends only SalesInvoice.pdf. A FormName outside the list leaves every slot Nothing.
            If FormName = "Quotation" = True Then
                ' Quotation also sends CRMQuote_Img_Path. Its slot 1 is assigned even when the box
                ' is empty, and the resulting "" is skipped later.
                strAttach(0) = pdf_Directory & "\Quotation.pdf"
                strAttach(1) = Trim(txtAttach.Text)
                strAttach(2) = CRMQuote_Img_Path
            ElseIf FormName = "SO" = True Then
                strAttach(0) = pdf_Directory & "\SalesOrder.pdf"
                If txtAttach.Text <> "" Then
                    strAttach(1) = Trim(txtAttach.Text)
                End If
            ElseIf FormName = "Invoice" = True Then
                strAttach(0) = pdf_Directory & "\SalesInvoice.pdf"
                If txtAttach.Text <> "" Then
                    strAttach(1) = Trim(txtAttach.Text)
                End If
            ElseIf FormName = "PurchaseOrder" = True Then
                strAttach(0) = pdf_Directory & "\PurchaseOrder.pdf"
                If txtAttach.Text <> "" Then
                    strAttach(1) = Trim(txtAttach.Text)
                End If
            ElseIf FormName = "ItemReceipt" = True Then
                strAttach(0) = pdf_Directory & "\ItemReceipt.pdf"
                If txtAttach.Text <> "" Then
                    strAttach(1) = Trim(txtAttach.Text)
                End If
            ElseIf FormName = "PI" = True Then
                strAttach(0) = pdf_Directory & "\ProformaInvoice.pdf"
                If txtAttach.Text <> "" Then
                    strAttach(1) = Trim(txtAttach.Text)
                End If
            ElseIf FormName = "DebitNote" = True Then
                strAttach(0) = pdf_Directory & "\DebitNote.pdf"
                If txtAttach.Text <> "" Then
                    strAttach(1) = Trim(txtAttach.Text)
                End If
            ElseIf FormName = "CreditNote" = True Then
                strAttach(0) = pdf_Directory & "\CreditNote.pdf"
                If txtAttach.Text <> "" Then
                    strAttach(1) = Trim(txtAttach.Text)
                End If
            ElseIf FormName = "PurchaseIV" = True Then
                strAttach(0) = pdf_Directory & "\PurchaseInvoice.pdf"

                If txtAttach.Text <> "" Then
                    strAttach(1) = Trim(txtAttach.Text)
                End If
            ElseIf FormName = "Chellan" = True Then
                strAttach(0) = pdf_Directory & "\DeliveryChelllan.pdf"
                If txtAttach.Text <> "" Then
                    strAttach(1) = Trim(txtAttach.Text)
                End If
            ElseIf FormName = "CRMQuotation" = True Then
                strAttach(0) = pdf_Directory & "\CRMQuotationInvoice.pdf"
                If txtAttach.Text <> "" Then
                    strAttach(1) = Trim(txtAttach.Text)
                End If
            ElseIf FormName = "JournalVoucher" = True Then
                strAttach(0) = pdf_Directory & "\JournalVoucher.pdf"
                If txtAttach.Text <> "" Then
                    strAttach(1) = Trim(txtAttach.Text)
                End If
            ElseIf FormName = "Receipt" = True Then
                strAttach(0) = pdf_Directory & "\Receipt.pdf"
                If txtAttach.Text <> "" Then
                    strAttach(1) = Trim(txtAttach.Text)
                End If
            ElseIf FormName = "Payment" = True Then
                ' Payment fills all four slots, including both CRM quote paths.
                strAttach(0) = pdf_Directory & "\Payment.pdf"
                strAttach(1) = Trim(txtAttach.Text)
                strAttach(2) = CRMQuote_Path
                strAttach(3) = CRMQuote_Img_Path
            End If
            ' For the lines "Dear Sir", "" and "Regards", this gives a row holding "Dear Sir" with
            ' a line break, an empty row, and a row holding "Regards".
            For U = 0 To XX - 1
                If Trim(textBoxBody.Lines(U)) = "" Then
                    MailContent.AppendLine("<tr><td></td></tr>")
                Else
                    MailContent.AppendLine("<tr><td>")
                    MailContent.AppendLine(textBoxBody.Lines(U).ToString)
                    MailContent.AppendLine("</br>")
                    MailContent.AppendLine("</td></tr>")
                End If
            Next
            RetValue = ""
            ' AttachmentAvailable is passed as True and strAttach has four slots, so the HTML
            ' alternate-view branch is always taken from here.
            RetValue = SendEmailAttachment_New(UserMailDetails.Emailid, UserMailDetails.EmailPassword,
                                                UserMailDetails.SMTPServer, UserMailDetails.SMTPPort, MailSubject,
                                                MailContent.ToString, toAddress, CCAddress, UserMailDetails.SSLRequired, True, strAttach)
            ' The outcome is read from the returned text: the success string, a known
            ' configuration message, or any other error message shown as it is.
            If RetValue.Contains("Successfully") = True Then
                System.Windows.Forms.MessageBox.Show("Mail Sent Successfully")
                panelMail.Visible = False
                panelMail.Enabled = False
            ElseIf RetValue.Contains("This property cannot be set to an empty string") = True Then
                System.Windows.Forms.MessageBox.Show("Please Check Mail Configuration", "Mail Alert")
            Else
                System.Windows.Forms.MessageBox.Show(RetValue, "Mail Alert")
            End If
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.ToString())
        End Try
        ' Runs after both success and failure, because the catch above shows the error and does
        ' not rethrow.
        panelMessage.Visible = False
        System.Windows.Forms.Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Builds and sends one message and reports the outcome as text instead of throwing: "Mail Sent
    ''' Successfully" on success, otherwise the exception's Message. Callers match that text, so
    ''' changing the success string breaks SendMail.
    ''' </summary>
    Public Shared Function SendEmailAttachment_New(ByVal FromMail As String, ByVal Password As String, ByVal SMTPServer As String, ByVal SMTPPort As Integer, ByVal Subject As String, ByVal MailBody As String, ByVal toAddress() As String, ByVal CCAddress() As String, ByVal SSLRequired As Boolean, ByVal AttachmentAvailable As Boolean, ByVal ServiceAttachmentPath As String()) As String
        Try
            Dim smtp As System.Net.Mail.SmtpClient = New System.Net.Mail.SmtpClient
            Dim message As System.Net.Mail.MailMessage
            Dim body As String
            Dim Bodyformat As Boolean = True

            smtp.Host = SMTPServer
            smtp.Port = SMTPPort
            smtp.EnableSsl = SSLRequired
            smtp.Credentials = New System.Net.NetworkCredential(FromMail, Password)
            ' Mono's SmtpClient takes no delivery method or pickup folder from the config's smtp settings: they are set here.
            Dim Config = TryCast(ConfigurationManager.GetSection("system.net/mailSettings/smtp"), System.Net.Configuration.SmtpSection)
            If Config IsNot Nothing AndAlso Config.DeliveryMethod = SmtpDeliveryMethod.SpecifiedPickupDirectory Then smtp.DeliveryMethod = Config.DeliveryMethod : smtp.PickupDirectoryLocation = Config.SpecifiedPickupDirectory.PickupDirectoryLocation
            message = New System.Net.Mail.MailMessage()
            ' With attachments, the body travels as an HTML alternate view rather than in
            ' message.Body.
            If AttachmentAvailable = True AndAlso ServiceAttachmentPath.Length > 0 Then
                Dim html As System.Net.Mail.AlternateView = System.Net.Mail.AlternateView.CreateAlternateViewFromString(MailBody, Nothing, System.Net.Mime.MediaTypeNames.Text.Html)
                message.From = New System.Net.Mail.MailAddress(FromMail)
                Dim i As Integer
                Dim j As Integer
                For i = 0 To toAddress.Length - 1
                    ' Empty entries, such as the one left after a trailing semicolon, are skipped.
                    ' A malformed address makes MailAddress throw, and the outer catch returns its
                    ' message.
                    If toAddress(i).Length > 0 Then
                        message.To.Add(New System.Net.Mail.MailAddress(toAddress(i)))
                    End If
                Next
                For j = 0 To CCAddress.Length - 1
                    If CCAddress(j).Length > 0 Then
                        message.CC.Add(New System.Net.Mail.MailAddress(CCAddress(j)))
                    End If
                Next
                message.Subject = Subject
                message.IsBodyHtml = True
                For Index = 0 To ServiceAttachmentPath.Length - 1
                    ' Skips slots left Nothing or empty, so unused entries in the four-slot array
                    ' add no attachment.
                    If ServiceAttachmentPath(Index) <> Nothing And ServiceAttachmentPath(Index) <> "" Then
                        message.Attachments.Add(New System.Net.Mail.Attachment(ServiceAttachmentPath(Index)))
                    End If
                Next
                message.AlternateViews.Add(html)
            Else
                Dim i As Integer
                Dim j As Integer
                message.From = New System.Net.Mail.MailAddress(FromMail)
                For i = 0 To toAddress.Length - 1
                    If toAddress(i).Length > 0 Then
                        message.To.Add(New System.Net.Mail.MailAddress(toAddress(i)))
                    End If
                Next
                For j = 0 To CCAddress.Length - 1
                    If CCAddress(j).Length > 0 Then
                        message.CC.Add(New System.Net.Mail.MailAddress(CCAddress(j)))
                    End If
                Next

                message.Subject = Subject
                message.Body = MailBody
                message.IsBodyHtml = True
            End If
            ' On a failed send the message and client are disposed before rethrowing, and the
            ' outer catch turns the exception into the returned text.
            Try
                smtp.Send(message)
            Catch
                message.Dispose()
                smtp.Dispose()
                Throw
            End Try
            ' Disposing each attachment releases the file stream it opened on the attached file.
            If message.Attachments.Count <> 0 Then
                For Index = 0 To message.Attachments.Count - 1
                    If ServiceAttachmentPath(Index) <> Nothing And ServiceAttachmentPath(Index) <> "" Then
                        message.Attachments(Index).Dispose()
                    End If
                Next
            End If
            message.Dispose()
            smtp.Dispose()
            ' SendMail looks for "Successfully" in this text.
            Return ("Mail Sent Successfully")
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    'Delete The Cry Report file 
    Private Sub DeleteLocalFile(ByVal FilePath As String)
        ' Deletes FilePath only when its directory string equals pdf_Directory exactly and the
        ' file exists; files elsewhere are left untouched. Errors are ignored.
        Try
            Dim directoryName As String
            directoryName = Nothing
            directoryName = Path.GetDirectoryName(FilePath)
            If directoryName = pdf_Directory Then
                'file is in directory
                If Directory.Exists(Application.StartupPath) Then
                    'file exists - delete it
                    If File.Exists(FilePath) Then
                        File.Delete(FilePath)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Creates the FileContent folder under the startup path if it does not exist yet.
    ''' </summary>
    Private Sub CheckFolder()
        If Not Directory.Exists(Application.StartupPath & FileContent) Then
            Directory.CreateDirectory(Application.StartupPath & FileContent)
        End If
    End Sub
    ''' <summary>
    ''' Copies a picked file into the transient folder and returns its short name, or an empty
    ''' string if the file is too large or any step fails. The limit is length / 1,000,000 &lt; 4: a
    ''' 3,500,000-byte file gives 3.5 and is copied, while 4,200,000 bytes gives 4.2 and shows the
    ''' size message.
    ''' </summary>
    Public Function UploadFile(ByVal filename As String) As String
        Dim uploadedFilePath As String
        Dim webService As New WovenServ.WovenService
        Dim sqlCommand As String
        Dim Passdata As Object
        Try
            Dim shortFileName As String = System.IO.Path.GetFileName(filename)
            Dim TransientFile As String
            Dim fio As New System.IO.FileInfo(filename)
            Dim fsize As Long
            Dim FileSizeKB As Double
            fsize = fio.Length
            FileSizeKB = fio.Length / 1000000
            If FileSizeKB < 4 Then
                Dim sendbytes() As Byte
                Dim fstrm As New System.IO.FileStream(filename, IO.FileMode.Open, IO.FileAccess.Read)
                Dim breader As New IO.BinaryReader(fstrm)
                ' ReadBytes with the full length reads the whole file into memory before it is
                ' handed to UploadFiles.
                sendbytes = breader.ReadBytes(fsize)
                breader.Close()
                TransientFile = UploadFiles(sendbytes, shortFileName)
                fstrm.Close()
                fstrm.Dispose()
                uploadedFilePath = TransientFile
                Return uploadedFilePath
            Else
                MessageBox.Show("The file selected exceeds the size limit for uploads.", "File Size")
                uploadedFilePath = String.Empty
                Return uploadedFilePath
            End If
        Catch ex As Exception
            uploadedFilePath = String.Empty
            Return uploadedFilePath
        End Try
    End Function
    ''' <summary>
    ''' Writes the bytes into the Storagelocation folder under the startup path, creating the folder
    ''' first, and returns the bare file name, or an empty string on any error.
    ''' </summary>
    Private Function UploadFiles(ByVal f As Byte(), ByVal fileName As String) As String
        Try
            Dim stream As MemoryStream = New MemoryStream(f)
            Dim strTransient As String
            strTransient = Application.StartupPath & Storagelocation
            If Not Directory.Exists(Application.StartupPath & Storagelocation) Then
                Directory.CreateDirectory(Application.StartupPath & Storagelocation)
            End If
            ' FileMode.Create overwrites any earlier file with the same name in the transient
            ' folder.
            Dim fsLocal As New FileStream(Application.StartupPath & Storagelocation & fileName, IO.FileMode.Create)
            stream.WriteTo(fsLocal)
            stream.Close()
            fsLocal.Close()
            fsLocal.Dispose()
            Return fileName
        Catch ex As Exception
            Return String.Empty
        End Try
    End Function
    ''' <summary>
    ''' Ensures the FileContent folder exists, loads a report definition, shows it in the viewer and
    ''' exports it as PDF to a file in the startup folder. The path is returned whether or not the
    ''' export succeeded, because export errors are only shown in a message box.
    ''' </summary>
    Private Function CreatePDF() As String
        CheckFolder()
        Dim DocPath As String
        DocPath = String.Empty

        'Compose Mail Code
        Dim ReportPath As String = ""
        Dim CDocument As New ReportDocument
        DocPath = Application.StartupPath & "/ QuotationPDFQuotationPDF.pdf"

        CDocument.Load("E:\Dotnet\ASK.TOMS.STANDALONE.PelleLia\ASK.TOMS.STANDALONE\ASK.TOMS.STANDALONE\bin\CrystalFiles\QuotationPrintWithVatFormat2.rpt")
        ' The report is bound to the viewer and refreshed before the export runs.
        crv.ReportSource = CDocument
        crv.Refresh()
        Try
            Dim CrExportOptions As ExportOptions
            Dim DiskOpts As New DiskFileDestinationOptions
            Dim FormatOpts As New PdfRtfWordFormatOptions
            DiskOpts.DiskFileName = DocPath
            CrExportOptions = CDocument.ExportOptions
            With CrExportOptions
                .ExportDestinationType = CrystalDecisions.[Shared].ExportDestinationType.DiskFile
                .ExportFormatType = CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat
                .DestinationOptions = DiskOpts
                .FormatOptions = FormatOpts
            End With
            ' Writes the PDF to DocPath using the disk destination and PDF format set above.
            CDocument.Export(CrExportOptions)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return DocPath
    End Function
    ''' <summary>
    ''' Stores the chosen file's full path in txtAttach, which SendMail reads as attachment slot 1.
    ''' Cancelling the dialog leaves the previous path in place.
    ''' </summary>
    Private Sub BtnAttach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAttach.Click
        Dim dlg As New OpenFileDialog()
        dlg.Title = "Open File Dialog"
        dlg.InitialDirectory = "Desktop"
        dlg.Filter = "Excel 97-2003 Workbook (*.xls)|*.xls|Excel Workbook (*.xlsx)|*.xlsx|Word 97-2003 Document (*.doc)|*.doc|Word Document (*.docx)|*.docx|Jpeg (*.jpg)|*.jpg|PNG File(*.png)|*.png"
        ' FilterIndex is 1-based, so the dialog opens on the first filter, .xls.
        dlg.FilterIndex = 1
        dlg.RestoreDirectory = True
        If dlg.ShowDialog() = DialogResult.OK Then
            Dim PathName As String = dlg.FileName
            txtAttach.Text = PathName
        End If
    End Sub
    ''' <summary>
    ''' Clearing the path leaves slot 1 empty or "", so no extra file is attached.
    ''' </summary>
    Private Sub lblAttacheCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAttacheCancel.Click
        txtAttach.Text = ""
    End Sub

    Private Sub PicExcel_Click(sender As Object, e As EventArgs) Handles PicExcel.Click

    End Sub

    ''' <summary>
    ''' Releases a COM object's runtime reference, then forces a garbage collection.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception

            obj = Nothing
        Finally
            ' In Finally, so the collection runs even when the release throws.
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Reads the branch-address print parameter for the current company and branch and uppercases
    ''' it, so comparisons against it do not depend on case.
    ''' </summary>
    Private Sub frmCryReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BranchAddressRequiredforPrint = UCase(gblParameterValue("BranchAddressRequiredforPrint", CStr(gblCompDet.CompanyId), gblBranchId))
    End Sub

    Private Sub textBoxBody_TextChanged(sender As Object, e As EventArgs) Handles textBoxBody.TextChanged

    End Sub

    Private Sub frmCryReport_LostFocus(sender As Object, e As EventArgs) Handles MyBase.LostFocus

    End Sub

    ''' <summary>
    ''' Escape closes the whole form, not just the mail panel.
    ''' </summary>
    Private Sub frmCryReport_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
End Namespace
