' Stand-in for Outlook's object model (Microsoft.Office.Interop.Outlook; there is no COM here): a mail
' item that Send() hands to System.Net.Mail.SmtpClient with the settings of the program's config
' (<system.net><mailSettings>; the sender is the config's smtp "from").
Imports System.Net.Configuration
Imports System.Net.Mail

Namespace Microsoft.Office.Interop.Outlook
    Public Enum OlItemType
        olMailItem = 0
    End Enum

    Public Class Application
        Public Function CreateItem(ItemType As OlItemType) As MailItem
            Return New MailItem()
        End Function
    End Class

    Public Class [NameSpace]
    End Class

    Public Class MailItem
        ' Recipients are separated by ";" as in Outlook.
        Public Property [To] As String
        Public Property CC As String
        Public Property BCC As String
        Public Property Subject As String
        Public Property Body As String
        Public ReadOnly Property Attachments As New Attachments()

        Public Sub Send()
            Using m As New MailMessage()
                AddAll(m.To, [To]) : AddAll(m.CC, CC) : AddAll(m.Bcc, BCC)
                m.Subject = Subject : m.Body = Body
                For Each f In Attachments.Files
                    m.Attachments.Add(New Attachment(f))
                Next
                Dim c As New SmtpClient()
                ' Mono's SmtpClient() reads host, port and from but not the delivery method or pickup folder.
                Dim cfg = TryCast(Configuration.ConfigurationManager.GetSection("system.net/mailSettings/smtp"), SmtpSection)
                If cfg IsNot Nothing AndAlso cfg.DeliveryMethod = SmtpDeliveryMethod.SpecifiedPickupDirectory Then
                    c.DeliveryMethod = cfg.DeliveryMethod
                    c.PickupDirectoryLocation = cfg.SpecifiedPickupDirectory.PickupDirectoryLocation
                End If
                c.Send(m)
            End Using
        End Sub
        Private Shared Sub AddAll(list As MailAddressCollection, addresses As String)
            For Each a In If(addresses, "").Split(";"c, ","c)
                If a.Trim() <> "" Then list.Add(a.Trim())
            Next
        End Sub
    End Class

    Public Class Attachments
        Friend ReadOnly Files As New List(Of String)
        ' Source is a file path; Outlook's Type, Position and DisplayName are not used by the callers.
        Public Sub Add(Source As Object, Optional Type As Object = Nothing, Optional Position As Object = Nothing, Optional DisplayName As Object = Nothing)
            Files.Add(CStr(Source))
        End Sub
    End Class
End Namespace
