' Stand-in for Excel's object model (Microsoft.Office.Interop.Excel; there is no COM here): the books,
' sheets and ranges the code drives, early- or late-bound, kept in ClosedXML workbooks and written as
' .xlsx content to the path SaveAs names (.xls names too). Visible = True writes each open book to a
' file in the temp folder and opens it with xdg-open, where there is one.
Imports System.IO
Imports ClosedXML.Excel

Namespace Microsoft.Office.Interop.Excel
    Public Enum XlBorderWeight
        xlHairline = 1
        xlThin = 2
        xlMedium = -4138
        xlThick = 4
    End Enum
    Public Enum XlHAlign
        xlHAlignLeft = -4131
        xlHAlignCenter = -4108
        xlHAlignRight = -4152
    End Enum
    Public Enum XlVAlign
        xlVAlignCenter = -4108
    End Enum
    Public Enum XlLineStyle
        xlContinuous = 1
        xlLineStyleNone = -4142
    End Enum
    Public Enum Constants
        xlLeft = -4131
        xlCenter = -4108
        xlRight = -4152
    End Enum
    Public Enum XlColorIndex
        xlColorIndexAutomatic = -4105
    End Enum
    Public Enum XlFileFormat
        xlWorkbookNormal = -4143
    End Enum
    Public Enum XlPlatform
        xlWindows = 2
    End Enum
    Public Enum XlSaveAsAccessMode
        xlShared = 2
    End Enum

    Public Class Application
        Private ReadOnly _books As New Workbooks()
        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return _books
            End Get
        End Property
        ''' <summary>
        ''' Nothing in this stub reads DisplayAlerts, so no prompt ever appears; Excel asks before
        ''' closing unsaved books, overwriting or deleting sheets while it is True.
        ''' </summary>
        Public Property DisplayAlerts As Boolean = True
        Private _visible As Boolean
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                ' Setting True saves each open book to the temp folder and opens it with xdg-open
                ' instead of showing an Excel window. Later edits do not reach that file, and
                ' setting False hides nothing.
                If value Then
                    For Each b In _books.Books
                        Dim f = Path.Combine(Path.GetTempPath(), b.Name & ".xlsx")
                        b.Write(f)
                        Try
                            Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("xdg-open", """" & f & """") With {.UseShellExecute = False})
                        Catch ex As ComponentModel.Win32Exception
                            ' No desktop opener on this machine: the book stays in the temp file.
                        End Try
                    Next
                End If
            End Set
        End Property
        ' The active sheet of the active (last added or opened) book.
        Public ReadOnly Property Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
            Get
                Return _books.Books(_books.Books.Count - 1).Active.Range(Cell1, Cell2)
            End Get
        End Property
        Public Sub Quit()
            ' Books are dropped unsaved and without a prompt, unlike Excel.
            _books.Books.Clear()
        End Sub
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Friend ReadOnly Books As New List(Of Workbook)
        Private Shared _made As Integer
        ' A new book has one sheet, Sheet1.
        Public Function Add(Optional Template As Object = Nothing) As Workbook
            ' Template is ignored here, whereas Excel bases the new book on it. _made is Shared,
            ' so book numbers keep counting across every Application.
            _made += 1
            Dim b As New Workbook(Me, New XLWorkbook(), "Book" & _made)
            b.Sheets.Add()
            Books.Add(b)
            Return b
        End Function
        ''' <summary>
        ''' Every optional argument, including Password and ReadOnly, is ignored. ClosedXML reads
        ''' the file, so only the .xlsx family opens, while Excel also reads .xls.
        ''' </summary>
        Public Function Open(Filename As String, Optional UpdateLinks As Object = Nothing, Optional [ReadOnly] As Object = Nothing,
                             Optional Format As Object = Nothing, Optional Password As Object = Nothing,
                             Optional WriteResPassword As Object = Nothing, Optional IgnoreReadOnlyRecommended As Object = Nothing,
                             Optional Origin As Object = Nothing, Optional Delimiter As Object = Nothing,
                             Optional Editable As Object = Nothing, Optional Notify As Object = Nothing,
                             Optional Converter As Object = Nothing, Optional AddToMru As Object = Nothing) As Workbook
            ' ClosedXML reads the source stream again when it saves, so it stays open in memory.
            Dim b As New Workbook(Me, New XLWorkbook(New MemoryStream(File.ReadAllBytes(Filename))), Path.GetFileNameWithoutExtension(Filename)) With {.FilePath = Filename}
            b.Active = b.Sheets(1)
            Books.Add(b)
            Return b
        End Function
    End Class

    Public Class Workbook
        Friend ReadOnly Owner As Workbooks, Book As XLWorkbook
        Friend Name, FilePath As String
        Friend Active As Worksheet
        Friend Made As Integer
        Private ReadOnly _sheets As Sheets

        Friend Sub New(owner As Workbooks, book As XLWorkbook, name As String)
            Me.Owner = owner : Me.Book = book : Me.Name = name
            _sheets = New Sheets(Me)
        End Sub
        Public ReadOnly Property Worksheets As Sheets
            Get
                Return _sheets
            End Get
        End Property
        Public ReadOnly Property Sheets As Sheets
            Get
                Return _sheets
            End Get
        End Property
        Friend Sub Write(file As String)
            Using s = IO.File.Create(file)
                Book.SaveAs(s)
            End Using
        End Sub
        ' Any FileFormat is written as .xlsx content.
        Public Sub SaveAs(Filename As String, Optional FileFormat As Object = Nothing, Optional Password As Object = Nothing,
                          Optional WriteResPassword As Object = Nothing, Optional ReadOnlyRecommended As Object = Nothing,
                          Optional CreateBackup As Object = Nothing, Optional AccessMode As Object = Nothing,
                          Optional ConflictResolution As Object = Nothing, Optional AddToMru As Object = Nothing,
                          Optional TextCodepage As Object = Nothing, Optional TextVisualLayout As Object = Nothing)
            ' Password, AccessMode and the other options are ignored. An existing file is
            ' overwritten without asking.
            Write(Filename)
            FilePath = Filename : Name = Path.GetFileNameWithoutExtension(Filename)
        End Sub
        Public Sub Close(Optional SaveChanges As Object = Nothing, Optional Filename As Object = Nothing, Optional RouteWorkbook As Object = Nothing)
            ' When SaveChanges is omitted, the book closes unsaved with no prompt, unlike Excel.
            If TypeOf SaveChanges Is Boolean AndAlso CBool(SaveChanges) Then
                SaveAs(If(TypeOf Filename Is String, CStr(Filename), FilePath))
            End If
            Owner.Books.Remove(Me)
        End Sub
    End Class

    Public Class Sheets
        Private ReadOnly _book As Workbook
        Friend Sub New(book As Workbook)
            _book = book
        End Sub
        ' By position (1 = first tab) or by name, ignoring case.
        Default Public ReadOnly Property Item(Index As Object) As Worksheet
            Get
                Dim ws As IXLWorksheet = Nothing
                If TypeOf Index Is String Then
                    If Not _book.Book.Worksheets.TryGetWorksheet(CStr(Index), ws) Then Throw New ArgumentException("No sheet " & CStr(Index))
                Else
                    ws = _book.Book.Worksheet(CInt(Index))
                End If
                Return New Worksheet(_book, ws)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return _book.Book.Worksheets.Count
            End Get
        End Property
        ' The new sheet goes before Before, after After, else before the active sheet, and becomes active.
        Public Function Add(Optional Before As Object = Nothing, Optional After As Object = Nothing,
                            Optional Count As Object = Nothing, Optional Type As Object = Nothing) As Worksheet
            ' Count and Type are ignored, so exactly one worksheet is added per call, whereas
            ' Excel adds Count sheets.
            Dim pos = 1
            If TypeOf After Is Worksheet Then
                pos = DirectCast(After, Worksheet).Sheet.Position + 1
            ElseIf TypeOf Before Is Worksheet Then
                pos = DirectCast(Before, Worksheet).Sheet.Position
            ElseIf _book.Active IsNot Nothing Then
                pos = _book.Active.Sheet.Position
            End If
            Dim name As String
            Do
                _book.Made += 1 : name = "Sheet" & _book.Made
            Loop While _book.Book.Worksheets.Contains(name)
            _book.Active = New Worksheet(_book, _book.Book.Worksheets.Add(name, pos))
            Return _book.Active
        End Function
    End Class

    Public Class Worksheet
        Friend ReadOnly Book As Workbook, Sheet As IXLWorksheet

        Public Sub New()
        End Sub
        Friend Sub New(book As Workbook, sheet As IXLWorksheet)
            Me.Book = book : Me.Sheet = sheet
        End Sub
        Public Property Name As String
            Get
                Return Sheet.Name
            End Get
            Set(value As String)
                Sheet.Name = value
            End Set
        End Property
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Sheet, 1, 1, XLHelper.MaxRowNumber, XLHelper.MaxColumnNumber, Excel.Range.Kind.Cells)
            End Get
        End Property
        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Sheet, 1, 1, XLHelper.MaxRowNumber, XLHelper.MaxColumnNumber, Excel.Range.Kind.Columns)
            End Get
        End Property
        ' Cell1 is an address ("A1", "A1:M1", "A:K") or a Range; Cell2 makes the box from Cell1 to it.
        Public ReadOnly Property Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
            Get
                Dim a = Excel.Range.Of(Sheet, Cell1)
                If Cell2 Is Nothing OrElse TypeOf Cell2 Is System.Reflection.Missing Then Return a
                Dim b = Excel.Range.Of(Sheet, Cell2)
                Return New Range(Sheet, Math.Min(a.R1, b.R1), Math.Min(a.C1, b.C1), Math.Max(a.R2, b.R2), Math.Max(a.C2, b.C2), a.Type)
            End Get
        End Property
        ' Excel's A1 when nothing is used yet.
        Public ReadOnly Property UsedRange As Range
            Get
                Dim u = Sheet.RangeUsed(XLCellsUsedOptions.All)
                If u Is Nothing Then Return New Range(Sheet, 1, 1, 1, 1, Excel.Range.Kind.Cells)
                Return New Range(Sheet, u.RangeAddress.FirstAddress.RowNumber, u.RangeAddress.FirstAddress.ColumnNumber,
                                 u.RangeAddress.LastAddress.RowNumber, u.RangeAddress.LastAddress.ColumnNumber, Excel.Range.Kind.Cells)
            End Get
        End Property
        ' Writes the whole book, as Excel does.
        Public Sub SaveAs(Filename As String)
            Book.SaveAs(Filename)
        End Sub
        Public Sub Delete()
            Sheet.Delete()
            If Book.Active IsNot Nothing AndAlso Book.Active.Sheet Is Sheet Then Book.Active = Book.Sheets(1)
        End Sub
        Public Sub [Select]()
            Book.Active = Me
        End Sub
    End Class

    ' A box of cells; Kind tells how Item and Count count (cells, whole rows, whole columns).
    Public Class Range
        Friend Enum Kind
            Cells
            Rows
            Columns
        End Enum
        Friend ReadOnly Sheet As IXLWorksheet, R1, C1, R2, C2 As Integer, Type As Kind

        Friend Sub New(sheet As IXLWorksheet, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer, type As Kind)
            Me.Sheet = sheet : Me.R1 = r1 : Me.C1 = c1 : Me.R2 = r2 : Me.C2 = c2 : Me.Type = type
        End Sub
        Friend Shared Function [Of](sheet As IXLWorksheet, cell As Object) As Range
            If TypeOf cell Is Range Then Return DirectCast(cell, Range)
            Dim s = CStr(cell).Replace("$", "")
            If s.IndexOfAny("0123456789".ToCharArray()) < 0 Then ' whole columns, e.g. "A:K"
                Dim p = s.Split(":"c)
                Return New Range(sheet, 1, XLHelper.GetColumnNumberFromLetter(p(0)), XLHelper.MaxRowNumber,
                                 XLHelper.GetColumnNumberFromLetter(p(p.Length - 1)), Kind.Columns)
            End If
            Dim a = sheet.Range(s).RangeAddress
            Return New Range(sheet, a.FirstAddress.RowNumber, a.FirstAddress.ColumnNumber, a.LastAddress.RowNumber, a.LastAddress.ColumnNumber, Kind.Cells)
        End Function
        Private ReadOnly Property X As IXLRange
            Get
                Return Sheet.Range(R1, C1, R2, C2)
            End Get
        End Property

        ' Cells: (row, col) from the top left, or (n) counting across rows; Columns/Rows: the n-th one
        ' or an address. Setting it sets that cell's Value.
        Default Public Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
            Get
                If ColumnIndex Is Nothing OrElse TypeOf ColumnIndex Is System.Reflection.Missing Then
                    If TypeOf RowIndex Is String Then Return [Of](Sheet, RowIndex)
                    Dim n = CInt(RowIndex)
                    Select Case Type
                        Case Kind.Columns : Return New Range(Sheet, R1, C1 + n - 1, R2, C1 + n - 1, Kind.Columns)
                        Case Kind.Rows : Return New Range(Sheet, R1 + n - 1, C1, R1 + n - 1, C2, Kind.Rows)
                    End Select
                    Dim w = C2 - C1 + 1
                    Return Cell(R1 + (n - 1) \ w, C1 + (n - 1) Mod w)
                End If
                Return Cell(R1 + CInt(RowIndex) - 1, C1 + CInt(ColumnIndex) - 1)
            End Get
            Set(value As Object)
                DirectCast(Item(RowIndex, ColumnIndex), Range).Value = value
            End Set
        End Property
        Private Function Cell(r As Integer, c As Integer) As Range
            Return New Range(Sheet, r, c, r, c, Kind.Cells)
        End Function
        Public ReadOnly Property Rows As Range
            Get
                Return New Range(Sheet, R1, C1, R2, C2, Kind.Rows)
            End Get
        End Property
        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Sheet, R1, C1, R2, C2, Kind.Columns)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Select Case Type
                    Case Kind.Rows : Return R2 - R1 + 1
                    Case Kind.Columns : Return C2 - C1 + 1
                End Select
                Return (R2 - R1 + 1) * (C2 - C1 + 1)
            End Get
        End Property
        Public ReadOnly Property EntireColumn As Range
            Get
                Return New Range(Sheet, 1, C1, XLHelper.MaxRowNumber, C2, Kind.Columns)
            End Get
        End Property

        ' As if typed into each cell: "=..." is a formula; text that reads as a number becomes one
        ' unless the cell is formatted as text ("@").
        Public WriteOnly Property Value As Object
            Set(v As Object)
                ' Value cannot be read back here, unlike Excel. A two-dimensional array is not
                ' spread over the cells as in Excel; each cell gets the array's ToString text
                ' instead.
                For Each c In X.Cells()
                    If v Is Nothing OrElse IsDBNull(v) OrElse v.Equals("") Then
                        c.Value = Blank.Value
                    ElseIf TypeOf v Is Date Then
                        c.Value = CDate(v)
                    ElseIf TypeOf v Is Boolean Then
                        c.Value = CBool(v)
                    ElseIf TypeOf v Is String OrElse Not IsNumeric(v) Then
                        Dim s = v.ToString(), d As Double
                        If s.StartsWith("=") Then
                            c.FormulaA1 = s
                        ElseIf c.Style.NumberFormat.Format <> "@" AndAlso Double.TryParse(s, Globalization.NumberStyles.Float Or Globalization.NumberStyles.AllowThousands, Nothing, d) Then
                            c.Value = d
                        Else
                            c.Value = s
                        End If
                    Else
                        c.Value = CDbl(v)
                    End If
                Next
            End Set
        End Property
        Public WriteOnly Property Formula As Object
            Set(v As Object)
                Value = v
            End Set
        End Property
        Public WriteOnly Property NumberFormat As Object
            Set(v As Object)
                X.Style.NumberFormat.Format = CStr(v)
            End Set
        End Property
        Public WriteOnly Property HorizontalAlignment As Object
            Set(v As Object)
                ' Any other constant, such as justify, becomes General here, while Excel applies
                ' it.
                X.Style.Alignment.Horizontal = If(CInt(v) = XlHAlign.xlHAlignLeft, XLAlignmentHorizontalValues.Left,
                    If(CInt(v) = XlHAlign.xlHAlignCenter, XLAlignmentHorizontalValues.Center,
                    If(CInt(v) = XlHAlign.xlHAlignRight, XLAlignmentHorizontalValues.Right, XLAlignmentHorizontalValues.General)))
            End Set
        End Property
        Public WriteOnly Property VerticalAlignment As Object
            Set(v As Object)
                ' Every value but centre becomes Bottom, including xlVAlignTop, unlike Excel.
                X.Style.Alignment.Vertical = If(CInt(v) = XlVAlign.xlVAlignCenter, XLAlignmentVerticalValues.Center, XLAlignmentVerticalValues.Bottom)
            End Set
        End Property
        Public WriteOnly Property WrapText As Object
            Set(v As Object)
                X.Style.Alignment.WrapText = CBool(v)
            End Set
        End Property
        Public WriteOnly Property ColumnWidth As Object
            Set(v As Object)
                Sheet.Columns(C1, C2).Width = CDbl(v)
            End Set
        End Property
        Public WriteOnly Property RowHeight As Object
            Set(v As Object)
                Sheet.Rows(R1, R2).Height = CDbl(v)
            End Set
        End Property
        Public ReadOnly Property Font As Font
            Get
                Return New Font(X.Style.Font)
            End Get
        End Property
        Public ReadOnly Property Interior As Interior
            Get
                Return New Interior(X.Style.Fill)
            End Get
        End Property
        Public ReadOnly Property Borders As Borders
            Get
                Return New Borders(X.Style.Border)
            End Get
        End Property
        ' Across = True merges each row of the box on its own.
        Public Sub Merge(Optional Across As Object = Nothing)
            If TypeOf Across Is Boolean AndAlso CBool(Across) Then
                For r = R1 To R2
                    Sheet.Range(r, C1, r, C2).Merge()
                Next
            Else
                X.Merge()
            End If
        End Sub
        Public Sub AutoFit()
            ' Columns are fitted whatever Kind the range has, so Rows.AutoFit widens columns here,
            ' where Excel sets row heights.
            Sheet.Columns(C1, C2).AdjustToContents()
        End Sub
        Public Sub BorderAround(Optional LineStyle As Object = Nothing, Optional Weight As Object = Nothing,
                                Optional ColorIndex As Object = Nothing, Optional Color As Object = Nothing)
            Dim b = X.Style.Border
            ' ColorIndex is ignored, unlike Excel.
            Dim w = If(IsNumeric(Weight), CInt(Weight), XlBorderWeight.xlThin)
            b.OutsideBorder = If(IsNumeric(LineStyle) AndAlso CInt(LineStyle) = XlLineStyle.xlLineStyleNone, XLBorderStyleValues.None,
                If(w = XlBorderWeight.xlHairline, XLBorderStyleValues.Hair, If(w = XlBorderWeight.xlMedium, XLBorderStyleValues.Medium,
                If(w = XlBorderWeight.xlThick, XLBorderStyleValues.Thick, XLBorderStyleValues.Thin))))
            If IsNumeric(Color) Then b.OutsideBorderColor = Ole(Color)
        End Sub
        ' An OLE/Win32 colour number (RGB(), ColorTranslator.ToOle) as a ClosedXML colour.
        Friend Shared Function Ole(v As Object) As XLColor
            Return XLColor.FromColor(Drawing.ColorTranslator.FromOle(CInt(v)))
        End Function
    End Class

    Public Class Font
        Private ReadOnly _f As IXLFont
        Friend Sub New(f As IXLFont)
            _f = f
        End Sub
        Public WriteOnly Property Bold As Object
            Set(v As Object)
                _f.Bold = CBool(v)
            End Set
        End Property
        Public WriteOnly Property Name As Object
            Set(v As Object)
                _f.FontName = CStr(v)
            End Set
        End Property
        Public WriteOnly Property Size As Object
            Set(v As Object)
                _f.FontSize = CDbl(v)
            End Set
        End Property
        Public WriteOnly Property Color As Object
            Set(v As Object)
                _f.FontColor = Range.Ole(v)
            End Set
        End Property
    End Class

    Public Class Interior
        Private ReadOnly _f As IXLFill
        Friend Sub New(f As IXLFill)
            _f = f
        End Sub
        Public WriteOnly Property Color As Object
            Set(v As Object)
                _f.BackgroundColor = Range.Ole(v)
            End Set
        End Property
    End Class

    ' All edges of every cell in the range.
    Public Class Borders
        Private ReadOnly _b As IXLBorder
        Friend Sub New(b As IXLBorder)
            _b = b
        End Sub
        Public WriteOnly Property LineStyle As Object
            Set(v As Object)
                ' Every style but none becomes Thin, whereas Excel draws the given style, such as
                ' dashed.
                Dim s = If(CInt(v) = XlLineStyle.xlLineStyleNone, XLBorderStyleValues.None, XLBorderStyleValues.Thin)
                _b.OutsideBorder = s : _b.InsideBorder = s
            End Set
        End Property
    End Class
End Namespace
