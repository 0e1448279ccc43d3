' Builds an HTML report page from a DataTable and shows it in a form. Set MaxCol first, because
' its setter reallocates the per-column property, last-value and total arrays. Then pick each
' column with ColIndex and assign PropertyOfColumn, set ReportTitle and DataTbl, and call
' PrintTable with the header entries. PrintTable fills the shared strbul with a title, today's
' date, a header table of label/value pairs, the data rows with per-column alignment, wrapping,
' decimals and repeat suppression, and an optional totals row. DisplayReport then saves strbul to
' a fixed file and opens it in frmReports.
Imports VB = Microsoft.VisualBasic

Namespace ELMEVEX
Public Class clsHTML
    Dim CompName As String
    Dim ColInd As Integer
    ''' <summary>
    ''' Slots line up with column positions in DataTbl, so DataTbl may have at most MaxCol columns;
    ''' any further column indexes past this array in PrintTable.
    ''' </summary>
    Dim ColProp As ColProperty()

    Enum Alignment
        Left
        Right
        Center
    End Enum
    Enum ColType
        Character
        Number
    End Enum
    ''' <summary>
    ''' Width is used twice: as a percent for the header cell and as the character count after which
    ''' a data cell gets a line break. Digits above zero fixes that many decimals, and supress
    ''' blanks a value that repeats the previous row's value.
    ''' </summary>
    Structure ColProperty
        Dim ColAlign As Alignment
        Dim Width As Integer
        Dim Summary As Boolean
        Dim Digits As Integer
        Dim Type As ColType
        Dim supress As Boolean
    End Structure

    Dim MaxColumn As Integer
    Dim dtbl As DataTable
    Dim RepTitle As String
    ''' <summary>
    ''' strbul is cleared at the start of each PrintTable call, and DisplayReport writes the
    ''' latest report.
    ''' </summary>
    Dim strbul As System.Text.StringBuilder
    Dim Slno As Boolean

    Public Sub New()
        strbul = New System.Text.StringBuilder
    End Sub

    Public Property ReportTitle() As String
        Get
            Return RepTitle
        End Get
        Set(ByVal Value As String)
            RepTitle = Value
        End Set
    End Property

    Public Property CompanyName() As String
        Get
            Return CompName
        End Get
        Set(ByVal Value As String)
            CompName = Value
        End Set
    End Property

    Public Property ColIndex() As Integer
        Get
            Return ColInd
        End Get
        Set(ByVal Value As Integer)
            ColInd = Value
        End Set
    End Property

    ''' <summary>
    ''' ColProperty is a structure, so the getter returns a copy, and changing a field of that copy
    ''' never reaches the array; assign a whole ColProperty back. Both accessors use the slot chosen
    ''' by ColIndex.
    ''' </summary>
    Public Property PropertyOfColumn() As ColProperty
        Get
            Return ColProp(ColInd)
        End Get
        Set(ByVal Value As ColProperty)
            ColProp(ColInd) = Value
        End Set
    End Property

    ''' <summary>
    ''' Stores one less than the count and reallocates the three arrays, which drops any column
    ''' properties set before. For example, MaxCol = 5 gives MaxColumn 4, arrays indexed 0 to 4, and
    ''' a getter value of 5.
    ''' </summary>
    Public Property MaxCol() As Integer
        Get
            Return MaxColumn + 1
        End Get
        Set(ByVal Value As Integer)
            MaxColumn = Value - 1
            ReDim ColProp(MaxColumn)
            ReDim empname(MaxColumn)
            ReDim total(MaxColumn)
        End Set
    End Property

    Public Property DataTbl() As DataTable
        Get
            Return dtbl
        End Get
        Set(ByVal Value As DataTable)
            dtbl = Value
        End Set
    End Property

    Public Property SlnoRequired() As Boolean
        Get
            Return Slno
        End Get
        Set(ByVal value As Boolean)
            Slno = value
        End Set
    End Property

    Private empname() As String
    Private total() As Double
    Private RptString(4) As String
    Public Function PrintTable(ByVal Head() As String)
        Dim i As Integer, j As Integer
        Dim bDisplay As Boolean


        ' Clearing strbul and reallocating empname and total lets the same instance build a new
        ' report without old text, last values or totals carrying over.
        strbul.Length = 0
        ReDim empname(MaxColumn)
        ReDim total(MaxColumn)
        strbul.Append("<html>")
        strbul.Append("<STYLE TYPE=" & Chr(34) & "text/css" & Chr(34) & ">" & vbNewLine)
        strbul.Append("td {Font:0.3cm " & Chr(34) & "Verdana" & Chr(34) & "; }" & vbNewLine)
        strbul.Append("</Style>")

        strbul.Append("<h4 align=center>" & ReportTitle & "</h4>")
        strbul.Append("<body>")


        strbul.Append("<table cellspacing=0 cellpadding=0 bordercolorlight=gray bordercolordark=white>")
        strbul.Append("<tr bordercolorlight=gray bordercolordark=white>")
        ' Shows the day number, the full month name from MonthName and the four-digit year, joined
        ' by hyphens, taken from the clock when the report is built.
        strbul.Append("<td align=right width=720 colspan=10><b>" & VB.Day(Date.Now) & "-" & MonthName(VB.Month(Date.Now)) & "-" & VB.Year(Date.Now) & "</td>")
        strbul.Append("</tr>")
        strbul.Append("</table>")

        strbul.Append("<table border=1 cellspacing=0 cellpadding=0 bordercolorlight=gray bordercolordark=white>")
        ' Entries start at Head(1), so Head(0) is not shown, and they are placed two to a row. For
        ' {"", "Party:A", "Ref:B", "Lot:C"} the rows are Party|A|Ref|B and Lot|C|empty|empty. A
        ' one-element Head gives no rows.
        If Head.Length > 1 Then
            For i = 1 To UBound(Head) Step 2
                strbul.Append("<tr bordercolorlight=gray bordercolordark=white>")
                ReDim RptString(4)

                Try
                    ' The label is the text before the colon, trimmed: "Party :X" and "Party:X" give
                    ' "Party". Without a colon the label is empty.
                    RptString(0) = Microsoft.VisualBasic.Left(Head(i), Math.Max(Head(i).IndexOf(":"), 0)).TrimEnd()
                Catch ex As Exception

                End Try
                ' IndexOf returns -1 when there is no colon, so the value is then the whole entry;
                ' otherwise it is everything after the first colon, untrimmed.
                RptString(1) = Head(i).Substring(Head(i).IndexOf(":") + 1)
                If i = UBound(Head) Then
                    RptString(2) = ""
                    RptString(3) = ""
                Else
                    ' A second entry without a colon gets an empty label.
                    RptString(2) = Microsoft.VisualBasic.Left(Head(i + 1), Math.Max(Head(i + 1).IndexOf(":"), 0)).TrimEnd()
                    RptString(3) = Head(i + 1).Substring(Head(i + 1).IndexOf(":") + 1)
                End If
                ' Writes only slots 0 to 3, giving four 250-wide cells per header row.
                For j = 0 To UBound(RptString) - 1
                    strbul.Append("<td align=left width=250>" & RptString(j) & "&nbsp;</td>")
                Next
                strbul.Append("</tr>")
            Next
        End If

        strbul.Append("</table>")

        strbul.Append("<p>")

        strbul.Append("<table border=1 cellspacing=0 cellpadding=0 bordercolorlight=gray bordercolordark=white>")
        strbul.Append("<tr bordercolorlight=gray bordercolordark=white>")

        ' Header cells are always centred and bold, whatever ColAlign says.
        For i = 0 To dtbl.Columns.Count - 1
            strbul.Append("<td align=center width=" & ColProp(i).Width & "%><b>" & dtbl.Columns(i).ColumnName & "&nbsp;</td>")
        Next
        strbul.Append("</tr>")


        For i = 0 To dtbl.Rows.Count - 1
            strbul.Append("<tr bordercolorlight=gray bordercolordark=white>")
            For j = 0 To dtbl.Columns.Count - 1
                strbul.Append("<td ")
                Select Case ColProp(j).ColAlign
                    Case Alignment.Left
                        strbul.Append("align = left")
                    Case Alignment.Right
                        strbul.Append("align = right")
                    Case Alignment.Center
                        strbul.Append("align = center")
                End Select

                Dim data As String
                ' The cell value is read as text. For example, with Width
                ' 10, a 14-character value gets a line break inserted after its tenth character.
                Dim cellText As String = dtbl.Rows(i)(dtbl.Columns(j).ColumnName).ToString
                If ColProp(j).Width >= cellText.Length Then
                    data = cellText
                Else
                    data = cellText.Insert(ColProp(j).Width, vbNewLine)
                End If


                ' A column named exactly "Slno" shows the 1-based row number instead of its stored
                ' value and skips suppression, formatting and totals.
                If dtbl.Columns(j).ColumnName = "Slno" Then
                    strbul.Append(">" & (i + 1) & "&nbsp;</td>")
                Else
                    ' empname(j) holds the previous row's text for column j, so values A, A, B
                    ' show as A, blank, B. Suppressed cells print the wrapped text and ignore
                    ' Digits.
                    If ColProp(j).supress = True Then
                        If empname(j) <> dtbl.Rows(i)(dtbl.Columns(j).ColumnName).ToString Then
                            strbul.Append(">" & data & "&nbsp;</td>")
                            empname(j) = dtbl.Rows(i)(dtbl.Columns(j).ColumnName).ToString
                        Else
                            strbul.Append(">&nbsp;</td>")
                            empname(j) = dtbl.Rows(i)(dtbl.Columns(j).ColumnName).ToString
                        End If
                    Else
                        Dim DecStr As String, DecStr_y As String, Digit As Integer
                        DecStr = "" : DecStr_y = ""
                        Digit = ColProp(j).Digits


                        ' A positive Digits builds "#0." plus that many zeros and formats Val of
                        ' the unwrapped text, so Digits 2 turns "7.5" into "7.50". Val reads only
                        ' a leading number, so "abc" shows 0.00.
                        If ColProp(j).Digits >= 0 Then
                            If Digit = 0 Then
                                strbul.Append(">" & data & "&nbsp;</td>")
                            Else
                                Dim Cnt As Integer
                                For Cnt = 1 To Digit
                                    DecStr = DecStr & "0"
                                Next
                                strbul.Append(">" & Format(Val(cellText), "#0." & DecStr) & "&nbsp;</td>")
                            End If
                        Else
                            strbul.Append(">" & data & "&nbsp;</td>")
                        End If
                    End If


                    ' The total adds every row's value, including rows blanked by suppression.
                    ' bDisplay turns on only when a summary column meets at least one row, so an
                    ' empty table gets no totals row.
                    If ColProp(j).Summary = True Then
                        bDisplay = True
                        total(j) += Val(cellText)
                    End If
                End If
            Next
            strbul.Append("</tr>")
        Next
        If bDisplay = True Then
            strbul.Append("<tr bordercolorlight=gray bordercolordark=white>")
            Dim DecStr_x As String
            DecStr_x = ""
            ' The totals row keeps each column's alignment and leaves non-summary columns blank.
            ' Summary totals use the same Digits pattern, or the plain Double text when Digits is
            ' zero or negative.
            For j = 0 To dtbl.Columns.Count - 1
                strbul.Append("<td ")
                Select Case ColProp(j).ColAlign
                    Case Alignment.Left
                        strbul.Append("align = left")
                    Case Alignment.Right
                        strbul.Append("align = right")
                    Case Alignment.Center
                        strbul.Append("align = center")
                End Select
                If ColProp(j).Summary = True Then
                    If ColProp(j).Digits >= 0 Then
                        Dim Digit As Integer = ColProp(j).Digits
                        If Digit = 0 Then
                            strbul.Append("><b>" & total(j) & "&nbsp;</td>")
                        Else
                            Dim Cnt As Integer
                            DecStr_x = ""
                            For Cnt = 1 To Digit
                                DecStr_x = DecStr_x & "0"
                            Next
                            strbul.Append("><b>" & Format(Val(total(j)), "#0." & DecStr_x) & " &nbsp;</td>")
                        End If
                    Else
                        strbul.Append("><b>" & total(j) & "&nbsp;</td>")
                    End If
                Else : strbul.Append(">&nbsp;</td>")
                End If
            Next
            strbul.Append("</tr>")
        End If

        strbul.Append("</table>")
        strbul.Append("</body>")
        strbul.Append("</html>")
    End Function

    Public Function DisplayReport()
        ' The path is fixed under Application.CommonAppDataPath, so each call replaces the
        ' previous report file.
        Dim fl As New System.IO.FileInfo(Application.CommonAppDataPath & "\Report.html")
        If fl.Exists Then
            fl.Delete()
        End If
        Dim fs As New System.IO.FileStream(Application.CommonAppDataPath & "\Report.html", IO.FileMode.Create)
        Dim sr As New System.IO.StreamWriter(fs)
        ' Write receives the StringBuilder as an Object and writes its ToString text, so
        ' PrintTable must have run first. Closing the writer also flushes and closes the
        ' underlying stream.
        sr.Write(strbul)
        sr.Close()
        fs.Close()

        Dim FRpt As New frmReports()
        ' The form loads the saved file by path and is shown modeless, so DisplayReport returns
        ' without waiting for the form.
        FRpt.WebControl.Navigate(Application.CommonAppDataPath & "\Report.html")
        FRpt.Show()
    End Function

End Class
End Namespace
