' Shared part of the report stand-ins (Crystal Reports and RDLC, see CrystalDecisions.vb and
' ReportViewer.vb): lays a report out as plain text lines (its name, its parameters, its data tables),
' writes those lines as a simple PDF (hand-written PDF syntax, standard Helvetica font, A4 pages),
' prints them with System.Drawing.Printing (where no printer is installed, each copy is written as that PDF
' into the folder PrintFolder, /tmp/elmevex-print) and shows parameters and tables in a viewer control.
Imports System.Drawing.Printing
Imports System.IO
Imports System.Linq
Imports System.Text

Namespace Stubs
    Friend Module ReportText
        Private Const LinesPerPage As Integer = 76, MaxChars As Integer = 125
        ''' <summary>Where the print goes on a machine with no printer: one PDF file per copy.</summary>
        Friend ReadOnly PrintFolder As String = Path.Combine(Path.GetTempPath(), "elmevex-print")
        Private printed As Integer

        ''' <summary>The report as text lines: the name, "name = value" per parameter, then each table.</summary>
        Friend Function Lines(name As String, params As IEnumerable(Of KeyValuePair(Of String, String)), tables As IEnumerable(Of DataTable)) As List(Of String)
            Dim r As New List(Of String) From {"Report: " & name, "", "Parameters:"}
            For Each p In params
                r.Add("  " & p.Key & " = " & p.Value)
            Next
            For Each t In tables
                r.Add("")
                r.Add("Table " & t.TableName & " (" & t.Rows.Count & " rows)")
                r.Add(String.Join(" | ", t.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)))
                For Each row As DataRow In t.Rows
                    r.Add(String.Join(" | ", row.ItemArray.Select(Function(v) Convert.ToString(v))))
                Next
            Next
            ' Long lines are cut into pieces that fit the page width.
            Dim w As New List(Of String)
            For Each l In r
                For i = 0 To Math.Max(0, l.Length - 1) Step MaxChars
                    w.Add(Mid(l, i + 1, MaxChars))
                Next
            Next
            Return w
        End Function

        ''' <summary>The lines as the bytes of a PDF file, LinesPerPage lines to a page.</summary>
        Friend Function Pdf(text As List(Of String)) As Byte()
            Dim pages = Math.Max(1, (text.Count + LinesPerPage - 1) \ LinesPerPage)
            Dim objs As New List(Of String) From {
                "<< /Type /Catalog /Pages 2 0 R >>",
                "<< /Type /Pages /Count " & pages & " /Kids [" & String.Join(" ", Enumerable.Range(0, pages).Select(Function(i) (4 + 2 * i) & " 0 R")) & "] >>",
                "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>"}
            For i = 0 To pages - 1
                Dim s As New StringBuilder("BT /F1 8 Tf 10 TL 40 812 Td" & vbLf)
                For Each l In text.Skip(i * LinesPerPage).Take(LinesPerPage)
                    s.Append("(" & l.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)").Replace(vbTab, " ").Replace(vbCr, " ").Replace(vbLf, " ") & ") '" & vbLf)
                Next
                s.Append("ET")
                objs.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 3 0 R >> >> /Contents " & (5 + 2 * i) & " 0 R >>")
                objs.Add("<< /Length " & s.Length & " >>" & vbLf & "stream" & vbLf & s.ToString() & vbLf & "endstream")
            Next
            Dim ms As New MemoryStream, offsets As New List(Of Long)
            Dim put = Sub(x As String)
                          ' One byte per character (WinAnsi/Latin-1); others become "?".
                          Dim b = x.Select(Function(c) If(AscW(c) < 256, CByte(AscW(c)), CByte(63))).ToArray()
                          ms.Write(b, 0, b.Length)
                      End Sub
            put("%PDF-1.4" & vbLf)
            For i = 0 To objs.Count - 1
                offsets.Add(ms.Position)
                put((i + 1) & " 0 obj" & vbLf & objs(i) & vbLf & "endobj" & vbLf)
            Next
            Dim xref = ms.Position
            put("xref" & vbLf & "0 " & (objs.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
            For Each o In offsets
                put(o.ToString("0000000000") & " 00000 n " & vbLf)
            Next
            put("trailer" & vbLf & "<< /Size " & (objs.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
            Return ms.ToArray()
        End Function

        ''' <summary>Prints the lines on the default printer, LinesPerPage lines to a page; with no printer
        ''' installed, writes each copy as a PDF file into PrintFolder.</summary>
        Friend Sub Print(text As List(Of String), copies As Integer, collate As Boolean)
            If PrinterSettings.InstalledPrinters.Count = 0 Then
                Directory.CreateDirectory(PrintFolder)
                For c = 1 To Math.Max(1, copies)
                    printed += 1
                    File.WriteAllBytes(Path.Combine(PrintFolder, "print-" & Now.ToString("yyyyMMdd-HHmmss-fff") & "-" & printed & ".pdf"), Pdf(text))
                Next
                Return
            End If
            Dim n = 0
            Using doc As New PrintDocument, f As New Font("Arial", 8)
                doc.PrinterSettings.Copies = CShort(Math.Max(1, copies))
                doc.PrinterSettings.Collate = collate
                AddHandler doc.BeginPrint, Sub() n = 0
                AddHandler doc.PrintPage, Sub(s, e)
                                              Dim y = e.MarginBounds.Top
                                              For Each l In text.Skip(n).Take(LinesPerPage)
                                                  e.Graphics.DrawString(l, f, Brushes.Black, e.MarginBounds.Left, y)
                                                  y += f.Height
                                              Next
                                              n += LinesPerPage
                                              e.HasMorePages = n < text.Count
                                          End Sub
                doc.Print()
            End Using
        End Sub

        ''' <summary>Fills a viewer with a "Parameters" tab (name and parameters) and one grid tab per data table.</summary>
        Friend Sub Show(host As Control, name As String, params As IEnumerable(Of KeyValuePair(Of String, String)), tables As IEnumerable(Of DataTable))
            For Each c As Control In host.Controls.Cast(Of Control).ToList()
                c.Dispose()
            Next
            Dim tabs As New TabControl With {.Dock = DockStyle.Fill}
            Dim page As New TabPage("Parameters")
            page.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False, .Dock = DockStyle.Fill, .Text = String.Join(vbCrLf, Lines(name, params, New DataTable() {}))})
            tabs.TabPages.Add(page)
            For Each t In tables
                page = New TabPage(t.TableName)
                page.Controls.Add(New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .DataSource = t})
                tabs.TabPages.Add(page)
            Next
            host.Controls.Add(tabs)
        End Sub
    End Module
End Namespace
