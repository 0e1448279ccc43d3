' Stand-in for the Internet Explorer browser control (AxSHDocVw.AxWebBrowser and the SHDocVw enums it
' takes): there is no browser engine here, so it shows the HTML file it is sent to as plain text, tables
' laid out in columns, raises DocumentComplete, and prints that text through System.Drawing.Printing
' (OLECMDID_PRINTPREVIEW opens a preview of the pages with a Print button).
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Namespace SHDocVw
    Public Enum OLECMDID
        OLECMDID_PRINTPREVIEW = 7
    End Enum

    Public Enum OLECMDEXECOPT
        OLECMDEXECOPT_DODEFAULT = 0
    End Enum
End Namespace

Namespace AxSHDocVw
    Public Class DWebBrowserEvents2_DocumentCompleteEvent
        Public pDisp As Object
        Public uRL As Object

        Public Sub New(pDisp As Object, uRL As Object)
            Me.pDisp = pDisp : Me.uRL = uRL
        End Sub
    End Class

    Public Delegate Sub DWebBrowserEvents2_DocumentCompleteEventHandler(sender As Object, e As DWebBrowserEvents2_DocumentCompleteEvent)

    Public Class AxWebBrowser
        Inherits UserControl ' a plain Control host leaves the docked multi-line box one line high on Mono
        Implements ISupportInitialize

        Private ReadOnly View As New RichTextBox With {.Font = New Font(FontFamily.GenericMonospace, 9), .ReadOnly = True,
            .WordWrap = False, .Dock = DockStyle.Fill, .ScrollBars = RichTextBoxScrollBars.Both, .BackColor = Color.White}
        Private PrintLine As Integer

        Public Event DocumentComplete As DWebBrowserEvents2_DocumentCompleteEventHandler

        ''' <summary>Saved state of the ActiveX control; nothing here reads it.</summary>
        Public Property OcxState As AxHost.State

        Public Sub New()
            Controls.Add(View)
        End Sub

        Public Sub Navigate2(URL As Object)
            Navigate(CStr(URL))
        End Sub

        Public Sub Navigate(URL As String)
            Dim path = If(URL.StartsWith("file://", StringComparison.OrdinalIgnoreCase), New Uri(URL).LocalPath, URL)
            If Not File.Exists(path) Then path = path.Replace("\"c, "/"c)
            View.Text = HtmlToText(File.ReadAllText(path))
            ' DocumentComplete is raised before Navigate returns, whereas the real control loads
            ' asynchronously and raises it later.
            RaiseEvent DocumentComplete(Me, New DWebBrowserEvents2_DocumentCompleteEvent(Me, URL))
        End Sub

        ''' <summary>Print preview: the pages are drawn here by the same page routine as the print, since
        ''' Mono's own preview needs an installed printer; its Print button sends them to the printer.</summary>
        Public Sub ExecWB(cmdID As SHDocVw.OLECMDID, cmdexecopt As SHDocVw.OLECMDEXECOPT)
            ' cmdID and cmdexecopt are ignored: every call draws the pages and shows the preview,
            ' whereas the real control carries out whichever OLECMDID command it is passed.
            Dim pages As New List(Of Image), more = True
            PrintLine = 0
            While more
                Dim page As New Bitmap(827, 1169)
                Using g = Graphics.FromImage(page)
                    g.Clear(Color.White)
                    Dim e As New PrintPageEventArgs(g, New Rectangle(60, 60, 707, 1049), New Rectangle(0, 0, 827, 1169), Nothing)
                    PrintPage(Me, e)
                    more = e.HasMorePages
                End Using
                pages.Add(page)
            End While
            Using dlg As New Form With {.Text = "Print preview", .Size = New Size(900, 700), .StartPosition = FormStartPosition.CenterScreen},
                  pane As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .BackColor = Color.Gray},
                  print As New Button With {.Text = "Print", .Dock = DockStyle.Top}
                For Each p In pages
                    pane.Controls.Add(New PictureBox With {.Image = p, .SizeMode = PictureBoxSizeMode.AutoSize, .Margin = New Padding(10)})
                Next
                AddHandler print.Click, Sub()
                                            Try
                                                Using doc As New PrintDocument With {.DocumentName = "Report"}
                                                    AddHandler doc.PrintPage, AddressOf PrintPage
                                                    PrintLine = 0
                                                    doc.Print()
                                                End Using
                                            Catch ex As Exception
                                                MessageBox.Show(ex.Message, "Print", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                            End Try
                                        End Sub
                dlg.Controls.Add(pane) : dlg.Controls.Add(print)
                dlg.ShowDialog(FindForm())
            End Using
            For Each p In pages : p.Dispose() : Next
        End Sub

        ''' <summary>Prints the shown text page by page, in the same fixed-width font.</summary>
        Private Sub PrintPage(sender As Object, e As PrintPageEventArgs)
            Dim lines = View.Lines, h = View.Font.GetHeight(e.Graphics), y As Single = e.MarginBounds.Top
            If PrintLine >= lines.Length Then PrintLine = 0
            While PrintLine < lines.Length AndAlso y + h <= e.MarginBounds.Bottom
                e.Graphics.DrawString(lines(PrintLine), View.Font, Brushes.Black, e.MarginBounds.Left, y)
                y += h : PrintLine += 1
            End While
            e.HasMorePages = PrintLine < lines.Length
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private Class TableText
            Public ReadOnly Rows As New List(Of List(Of String()))  ' each cell: text, colspan, "r" when right-aligned
            Public ReadOnly Pending As New Dictionary(Of Integer, Integer) ' column -> rows still covered by a rowspan
            Public Cell As StringBuilder

            Public Sub AddCell(attrs As String)
                If Rows.Count = 0 Then Rows.Add(New List(Of String()))
                Dim row = Rows(Rows.Count - 1), col = 0
                For Each c In row : col += CInt(c(1)) : Next
                While Pending.ContainsKey(col) AndAlso Pending(col) > 0
                    row.Add({"", "1", ""}) : Pending(col) -= 1 : col += 1
                End While
                Dim span = Math.Max(1, Attr(attrs, "colspan")), rspan = Attr(attrs, "rowspan")
                If rspan > 1 Then Pending(col) = rspan - 1
                Cell = New StringBuilder
                row.Add({"", span.ToString, If(Regex.IsMatch(attrs, "align\s*=\s*""?right", RegexOptions.IgnoreCase), "r", "")})
            End Sub

            Public Sub EndCell()
                If Cell Is Nothing Then Exit Sub
                Dim row = Rows(Rows.Count - 1)
                row(row.Count - 1)(0) = Regex.Replace(Cell.ToString, "\s+", " ").Trim
                Cell = Nothing
            End Sub

            Private Shared Function Attr(attrs As String, name As String) As Integer
                Dim m = Regex.Match(attrs, name & "\s*=\s*""?(\d+)", RegexOptions.IgnoreCase)
                Return If(m.Success, CInt(m.Groups(1).Value), 1)
            End Function

            Public Function Render() As String
                Dim w As New Dictionary(Of Integer, Integer), sb As New StringBuilder
                For Each row In Rows
                    Dim col = 0
                    For Each c In row
                        If c(1) = "1" Then w(col) = Math.Max(If(w.ContainsKey(col), w(col), 0), c(0).Length)
                        col += CInt(c(1))
                    Next
                Next
                For Each row In Rows
                    Dim col = 0, line As New StringBuilder
                    For Each c In row
                        Dim width = -2
                        For k = col To col + CInt(c(1)) - 1 : width += If(w.ContainsKey(k), w(k), 0) + 2 : Next
                        line.Append(If(c(2) = "r", c(0).PadLeft(width), c(0).PadRight(width))).Append("  ")
                        col += CInt(c(1))
                    Next
                    sb.AppendLine(line.ToString.TrimEnd)
                Next
                Return sb.ToString
            End Function
        End Class

        ''' <summary>Turns the page into text: block tags become line breaks, each table a block of aligned columns.</summary>
        Private Shared Function HtmlToText(html As String) As String
            html = Regex.Replace(html, "<(style|script|title)\b.*?</\1\s*>|<!--.*?-->", "", RegexOptions.Singleline Or RegexOptions.IgnoreCase)
            Dim out As New StringBuilder, tables As New Stack(Of TableText)
            For Each m As Match In Regex.Matches(html, "<(/?)(\w+)([^>]*)>|[^<]+|<")
                Dim sink = If(tables.Count > 0 AndAlso tables.Peek.Cell IsNot Nothing, tables.Peek.Cell, out)
                If Not m.Groups(2).Success Then
                    Dim t = Regex.Replace(Net.WebUtility.HtmlDecode(m.Value).Replace(ChrW(160), " "c), "\s+", " ")
                    If sink IsNot out OrElse tables.Count = 0 Then sink.Append(t)
                    Continue For
                End If
                Dim closing = m.Groups(1).Value = "/"
                Select Case m.Groups(2).Value.ToLowerInvariant
                    Case "table"
                        If Not closing Then
                            tables.Push(New TableText)
                        ElseIf tables.Count > 0 Then
                            tables.Peek.EndCell()
                            Dim text = tables.Pop.Render
                            If tables.Count > 0 AndAlso tables.Peek.Cell IsNot Nothing Then tables.Peek.Cell.Append(" " & text) Else out.Append(vbLf & text)
                        End If
                    Case "tr"
                        If tables.Count > 0 Then tables.Peek.EndCell() : If Not closing Then tables.Peek.Rows.Add(New List(Of String()))
                    Case "td", "th"
                        If tables.Count > 0 Then tables.Peek.EndCell() : If Not closing Then tables.Peek.AddCell(m.Groups(3).Value)
                    Case "br", "p", "div", "h1", "h2", "h3", "h4", "h5", "h6", "li", "hr"
                        sink.Append(If(sink Is out, vbLf, " "))
                End Select
            Next
            Return Regex.Replace(Regex.Replace(out.ToString, "[ \t]+\n", vbLf), "\n{3,}", vbLf & vbLf).Trim
        End Function
    End Class
End Namespace
