' Lists the mails saved as .eml files in the smtp pickup folder named in the application's
' configuration, filtered by a date range and by text in the address. SentMails reads each file's
' headers and attachment names into a dictionary and adds Sent, SentOn, Subject, To and
' Attachments keys. The Load button filters those entries on SentOn and To and writes them to the
' grid in time order.
Namespace ELMEVEX
''' <summary>
''' Mail log status: the mails the program has sent (through System.Net.Mail to the pickup folder of the config's smtp
''' settings) between two dates, optionally only those to an address containing the text given, with the date sent,
''' the addressee, the subject and the attachments.
''' </summary>
Public Class FormMaillogStatus

    Private Sub FormMaillogStatus_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ClearText()
    End Sub

    Private Sub ClearText()
        TextBoxTo.Text = ""
        DateTimePickerFromDate.Value = Today
        DateTimePickerToDate.Value = Today
        ' MaxRows 0 empties the grid.
        GridDtls.MaxRows = 0
    End Sub

    ''' <summary>The sent mails' header lines (a header continued on the next line is joined), one entry per mail file.</summary>
    Private Function SentMails() As List(Of Dictionary(Of String, String))
        Dim Mails As New List(Of Dictionary(Of String, String))
        Dim Smtp = TryCast(Configuration.ConfigurationManager.GetSection("system.net/mailSettings/smtp"), Net.Configuration.SmtpSection)
        ' Only the pickup-folder delivery method leaves files to read; any other method, or no
        ' smtp section, gives an empty list.
        If Smtp Is Nothing OrElse Smtp.DeliveryMethod <> Net.Mail.SmtpDeliveryMethod.SpecifiedPickupDirectory Then Return Mails
        Dim Folder As String = Smtp.SpecifiedPickupDirectory.PickupDirectoryLocation
        If Not IO.Directory.Exists(Folder) Then Return Mails
        For Each File As String In IO.Directory.GetFiles(Folder, "*.eml")
            Dim Head As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase), Last As String = "", Files As New List(Of String)
            Dim Lines = IO.File.ReadAllLines(File)
            Dim i As Integer = 0
            ' The header block ends at the first empty line. A line starting with a space or tab
            ' continues the previous header, so Subject: Monthly followed by an indented line
            ' report gives Monthly report.
            While i < Lines.Length AndAlso Lines(i) <> ""
                If (Lines(i).StartsWith(" ") Or Lines(i).StartsWith(vbTab)) And Last <> "" Then
                    Head(Last) &= " " & Lines(i).Trim()
                ElseIf Lines(i).Contains(":") Then
                    ' The name is the text before the first colon; names match case-insensitively,
                    ' and a header seen twice keeps its later value.
                    Last = Lines(i).Substring(0, Lines(i).IndexOf(":"))
                    Head(Last) = Lines(i).Substring(Lines(i).IndexOf(":") + 1).Trim()
                End If
                i += 1
            End While
            ' Every line, body included, is searched for filename= values, quoted or not, up to a
            ' quote or semicolon; repeated names are listed once.
            For Each Line As String In Lines
                Dim Named = System.Text.RegularExpressions.Regex.Match(Line, "filename=""?([^"";]+)""?")
                If Named.Success Then Files.Add(Named.Groups(1).Value)
            Next
            Head("Attachments") = String.Join(", ", Files.Distinct())
            ' The send time is the file's last write time: Sent for display, SentOn in a form that
            ' sorts and compares as text.
            Head("Sent") = IO.File.GetLastWriteTime(File).ToString("dd/MM/yyyy HH:mm")
            Head("SentOn") = IO.File.GetLastWriteTime(File).ToString("yyyy-MM-dd HH:mm:ss")
            ' Subject and To always exist afterwards, so the filter and the grid can index them
            ' without a missing-key error.
            Head("Subject") = If(Head.ContainsKey("Subject"), Head("Subject"), "")
            Head("To") = If(Head.ContainsKey("To"), Head("To"), "")
            Mails.Add(Head)
        Next
        Return Mails
    End Function

    ''' <summary>Load: one grid row per mail sent in the dates (and to the address given), under its headings.</summary>
    Private Sub ButtonLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonLoad.Click
        Try
            GridDtls.MaxRows = 0
            If DateTimePickerFromDate.Value.Date > DateTimePickerToDate.Value.Date Then
                MsgBox("From Date Should not be Greater than To Date", MsgBoxStyle.Information, Text)
                DateTimePickerFromDate.Focus()
                Exit Sub
            End If
            Dim FromDate = Format(DateTimePickerFromDate.Value, "yyyy-MM-dd"), ToDate = Format(DateTimePickerToDate.Value, "yyyy-MM-dd")
            ' yyyy-MM-dd strings order like dates, and SentOn's first ten characters are its date,
            ' so both ends of the range are inclusive. An empty address text matches every mail,
            ' since IndexOf of an empty string is 0.
            Dim Mails = SentMails().Where(Function(m) m("SentOn").Substring(0, 10) >= FromDate AndAlso m("SentOn").Substring(0, 10) <= ToDate AndAlso
                                              m("To").IndexOf(Trim(TextBoxTo.Text), StringComparison.OrdinalIgnoreCase) >= 0).OrderBy(Function(m) m("SentOn")).ToList()
            If Mails.Count = 0 Then
                MsgBox("Records Not Found", MsgBoxStyle.Information, Text)
                Exit Sub
            End If
            ' Each pair is a dictionary key and its grid heading; grid columns start at 1, so pair
            ' 0 fills column 1, and headings go in row 0.
            Dim Cols As String()() = {({"Sent", "Sent On"}), ({"To", "Mail To"}), ({"Subject", "Subject"}), ({"Attachments", "Attachments"})}
            GridDtls.MaxCols = Cols.Length
            GridDtls.MaxRows = Mails.Count
            For c As Integer = 0 To Cols.Length - 1
                GridDtls.SetText(c + 1, 0, Cols(c)(1))
            Next
            For i As Integer = 0 To Mails.Count - 1
                For c As Integer = 0 To Cols.Length - 1
                    GridDtls.SetText(c + 1, i + 1, Mails(i)(Cols(c)(0)))
                Next
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        ClearText()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
End Namespace
