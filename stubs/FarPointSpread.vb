' Stand-in for the FarPoint Spread ActiveX grid (wrappers AxFPSpreadADO / AxFPUSpreadADO, constants FPSpreadADO /
' FPUSpreadADO), which Mono cannot host: a working grid drawn with Windows Forms, addressed like the OCX (set .Col and
' .Row, then read or write .Text, .Value, .CellTag, .CellType ...), that raises the OCX events on the user's keys and
' clicks. Both wrapper names share one implementation.
Imports System.ComponentModel
Imports System.Globalization
Imports System.IO
Imports System.Text

Namespace FPSpreadADO
    Public Enum CellTypeConstants
        CellTypeEdit = 1
        CellTypeFloat = 2
        CellTypeStaticText = 5
        CellTypeButton = 7
        CellTypeComboBox = 8
        CellTypeCheckBox = 10
        CellTypeNumber = 13
    End Enum
    Public Enum TypeHAlignConstants
        TypeHAlignLeft = 0
        TypeHAlignRight = 1
        TypeHAlignCenter = 2
    End Enum
End Namespace

Namespace FPUSpreadADO
    ' Constants in a class, not an Enum: FormSalesBill.9.vb imports this type, and an Enum would bring
    ' System.Enum.Format into scope there in place of VB's Format.
    Public NotInheritable Class CellTypeConstants
        Public Const CellTypeEdit As Integer = 1, CellTypeFloat As Integer = 2, CellTypeStaticText As Integer = 5, CellTypeButton As Integer = 7
        Public Const CellTypeComboBox As Integer = 8, CellTypeCheckBox As Integer = 10, CellTypeNumber As Integer = 13
        Private Sub New()
        End Sub
    End Class
    Public Enum TypeHAlignConstants
        TypeHAlignLeft = 0
        TypeHAlignRight = 1
        TypeHAlignCenter = 2
    End Enum
End Namespace

Namespace AxFPUSpreadADO
    ' Event arguments, fields named as the OCX names them. The AxFPSpreadADO ones derive from these and the grid raises
    ' those, so a handler declared with either namespace's type can handle either grid.
    Public Class _DSpreadEvents_KeyDownEvent : Inherits EventArgs
        Public keyCode As Short, shift As Short
    End Class
    Public Class _DSpreadEvents_KeyUpEvent : Inherits EventArgs
        Public keyCode As Short, shift As Short
    End Class
    Public Class _DSpreadEvents_KeyPressEvent : Inherits EventArgs
        Public keyAscii As Short
    End Class
    Public Class _DSpreadEvents_ClickEvent : Inherits EventArgs
        Public col As Integer, row As Integer
    End Class
    Public Class _DSpreadEvents_DblClickEvent : Inherits EventArgs
        Public col As Integer, row As Integer
    End Class
    Public Class _DSpreadEvents_EditChangeEvent : Inherits EventArgs
        Public col As Integer, row As Integer
        Public Sub New(Optional ByVal col As Integer = 0, Optional ByVal row As Integer = 0)
            Me.col = col : Me.row = row
        End Sub
    End Class
    Public Class _DSpreadEvents_ComboSelChangeEvent : Inherits EventArgs
        Public col As Integer, row As Integer
    End Class
    Public Class _DSpreadEvents_ButtonClickedEvent : Inherits EventArgs
        Public col As Integer, row As Integer, buttonDown As Short
    End Class
    Public Class _DSpreadEvents_AdvanceEvent : Inherits EventArgs
        Public advanceNext As Boolean
    End Class
    Public Class _DSpreadEvents_LeaveRowEvent : Inherits EventArgs
        Public row As Integer, rowWasLast As Boolean, rowChanged As Boolean, allCellsHaveData As Boolean
        Public newRow As Integer, newRowIsLast As Boolean, cancel As Boolean
    End Class
    Public Class _DSpreadEvents_MouseMoveEvent : Inherits EventArgs
        Public button As Short, shift As Short, x As Single, y As Single
    End Class

    Public Class AxfpSpread : Inherits AxFPSpreadADO.AxfpSpread
    End Class
End Namespace

Namespace AxFPSpreadADO
    Public Class _DSpreadEvents_KeyDownEvent : Inherits AxFPUSpreadADO._DSpreadEvents_KeyDownEvent : End Class
    Public Class _DSpreadEvents_KeyUpEvent : Inherits AxFPUSpreadADO._DSpreadEvents_KeyUpEvent : End Class
    Public Class _DSpreadEvents_KeyPressEvent : Inherits AxFPUSpreadADO._DSpreadEvents_KeyPressEvent : End Class
    Public Class _DSpreadEvents_ClickEvent : Inherits AxFPUSpreadADO._DSpreadEvents_ClickEvent : End Class
    Public Class _DSpreadEvents_DblClickEvent : Inherits AxFPUSpreadADO._DSpreadEvents_DblClickEvent : End Class
    Public Class _DSpreadEvents_EditChangeEvent : Inherits AxFPUSpreadADO._DSpreadEvents_EditChangeEvent : End Class
    Public Class _DSpreadEvents_ComboSelChangeEvent : Inherits AxFPUSpreadADO._DSpreadEvents_ComboSelChangeEvent : End Class
    Public Class _DSpreadEvents_ButtonClickedEvent : Inherits AxFPUSpreadADO._DSpreadEvents_ButtonClickedEvent : End Class
    Public Class _DSpreadEvents_AdvanceEvent : Inherits AxFPUSpreadADO._DSpreadEvents_AdvanceEvent : End Class
    Public Class _DSpreadEvents_LeaveRowEvent : Inherits AxFPUSpreadADO._DSpreadEvents_LeaveRowEvent : End Class
    Public Class _DSpreadEvents_MouseMoveEvent : Inherits AxFPUSpreadADO._DSpreadEvents_MouseMoveEvent : End Class

    ''' <summary>The grid. Row 0 holds the column headers and column 0 the row headers; a format written with Row or
    ''' Col = -1 is the default of a whole column or row. Until the code sets MaxRows / MaxCols (the designer layout lived in the missing
    ''' OcxState), they follow the highest row / column written.</summary>
    Public Class AxfpSpread
        Inherits Control
        Implements ISupportInitialize

        Public Event KeyDownEvent(ByVal sender As Object, ByVal e As _DSpreadEvents_KeyDownEvent)
        Public Event KeyUpEvent(ByVal sender As Object, ByVal e As _DSpreadEvents_KeyUpEvent)
        Public Event KeyPressEvent(ByVal sender As Object, ByVal e As _DSpreadEvents_KeyPressEvent)
        Public Event ClickEvent(ByVal sender As Object, ByVal e As _DSpreadEvents_ClickEvent)
        Public Event DblClick(ByVal sender As Object, ByVal e As _DSpreadEvents_DblClickEvent)
        Public Event EditChange(ByVal sender As Object, ByVal e As _DSpreadEvents_EditChangeEvent)
        Public Event ComboSelChange(ByVal sender As Object, ByVal e As _DSpreadEvents_ComboSelChangeEvent)
        Public Event ButtonClicked(ByVal sender As Object, ByVal e As _DSpreadEvents_ButtonClickedEvent)
        Public Event Advance(ByVal sender As Object, ByVal e As _DSpreadEvents_AdvanceEvent)
        Public Event LeaveRow(ByVal sender As Object, ByVal e As _DSpreadEvents_LeaveRowEvent)
        Public Event MouseMoveEvent(ByVal sender As Object, ByVal e As _DSpreadEvents_MouseMoveEvent)

        Private Const TEdit As Integer = 1, TFloat As Integer = 2, TStatic As Integer = 5, TButton As Integer = 7
        Private Const TCombo As Integer = 8, TCheck As Integer = 10, TNumber As Integer = 13
        Private Const HdrW As Integer = 36, HdrH As Integer = 20

        ' A cell; the entries at (c, -1), (-1, r) and (-1, -1) hold column, row and sheet defaults (-1 / Empty = unset).
        Private Class SpCell
            Public Text As String = "", Tag As String = "", ButtonText As String, List As String
            Public Type As Integer = -1, HAlign As Integer = -1, Bold As Integer = -1, Locked As Integer = -1
            Public Hidden As Boolean, Width As Single = -1, Back As Color, Fore As Color
        End Class
        Private Class SpSheet
            Public Cells As New Dictionary(Of Long, SpCell), Spans As New List(Of Rectangle)
            Public MaxR As Integer, MaxC As Integer, FixedR As Boolean, FixedC As Boolean
            Public ActR As Integer = 1, ActC As Integer = 1, Top As Integer = 1, Left As Integer = 1
        End Class
        Private Class EditBox : Inherits TextBox
            Protected Overrides Function IsInputKey(ByVal k As Keys) As Boolean
                Select Case k And Keys.KeyCode
                    Case Keys.Enter, Keys.Escape, Keys.Up, Keys.Down : Return True
                End Select
                Return MyBase.IsInputKey(k)
            End Function
        End Class

        Private ReadOnly sheets As New List(Of SpSheet) From {New SpSheet}
        Private mShown As Integer = 1, initializing As Boolean
        Private editing As Boolean, syncing As Boolean, rowDirty As Boolean, editC As Integer, editR As Integer, orig As String
        Private WithEvents tb As New EditBox With {.BorderStyle = BorderStyle.None, .Visible = False}
        Private WithEvents cb As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Visible = False}
        Private WithEvents vs As New VScrollBar With {.Dock = DockStyle.Right}
        Private WithEvents hs As New HScrollBar With {.Dock = DockStyle.Bottom}

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            MyBase.BackColor = Color.White
            TabStop = True
            Controls.AddRange(New Control() {tb, cb, vs, hs})
        End Sub

#Region "Designer"
        Public Property OcxState As AxHost.State          ' the layout blob of the OCX: kept, not read
        ''' <summary>
        ''' The value is only stored and never bound: setting a data source neither fills the grid
        ''' nor writes back to it, unlike the OCX, which binds to it.
        ''' </summary>
        Public Property DataSource As Object
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            initializing = True
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            initializing = False
        End Sub
#End Region

#Region "Store"
        Private Function SheetAt(ByVal i As Integer) As SpSheet
            i = Math.Max(i, 1)
            While sheets.Count < i : sheets.Add(New SpSheet) : End While
            Return sheets(i - 1)
        End Function
        Private Function Cur() As SpSheet
            Return SheetAt(Sheet)
        End Function
        Private Function Shown() As SpSheet
            Return SheetAt(mShown)
        End Function
        Private Function KeyOf(ByVal c As Integer, ByVal r As Integer) As Long
            Return (CLng(r + 1) << 20) Or CLng(c + 1)
        End Function
        Private Function RowOf(ByVal k As Long) As Integer
            Return CInt(k >> 20) - 1
        End Function
        Private Function ColOf(ByVal k As Long) As Integer
            Return CInt(k And &HFFFFF) - 1
        End Function
        ' The cell to write (made on demand).
        Private Function CellW(ByVal s As SpSheet, ByVal c As Integer, ByVal r As Integer) As SpCell
            Dim x As SpCell = Nothing
            If Not s.Cells.TryGetValue(KeyOf(c, r), x) Then x = New SpCell : s.Cells(KeyOf(c, r)) = x
            If Not s.FixedR AndAlso r > s.MaxR Then s.MaxR = r
            If Not s.FixedC AndAlso c > s.MaxC Then s.MaxC = c
            Return x
        End Function
        ' A format of a cell: its own, else its column's, its row's, the sheet's.
        Private Function Look(Of T)(ByVal s As SpSheet, ByVal c As Integer, ByVal r As Integer, ByVal f As Func(Of SpCell, T), ByVal none As T) As T
            For Each k In {KeyOf(c, r), KeyOf(c, -1), KeyOf(-1, r), KeyOf(-1, -1)}
                Dim x As SpCell = Nothing
                If s.Cells.TryGetValue(k, x) AndAlso Not Object.Equals(f(x), none) Then Return f(x)
            Next
            Return none
        End Function
        Private Function TextAt(ByVal s As SpSheet, ByVal c As Integer, ByVal r As Integer) As String
            Dim x As SpCell = Nothing
            Return If(s.Cells.TryGetValue(KeyOf(c, r), x), x.Text, "")
        End Function
        Private Function TypeAt(ByVal s As SpSheet, ByVal c As Integer, ByVal r As Integer) As Integer
            Dim t = Look(s, c, r, Function(x) x.Type, -1)
            Return If(t = -1, TEdit, t)
        End Function
        ' Applies a write to the addressed cell, or to the block Col..Col2 x Row..Row2 in BlockMode.
        Private Sub Apply(ByVal a As System.Action(Of SpCell))
            Dim s = Cur(), c1 = Col, c2 = Col, r1 = Row, r2 = Row
            If BlockMode Then c1 = Math.Min(Col, Col2) : c2 = Math.Max(Col, Col2) : r1 = Math.Min(Row, Row2) : r2 = Math.Max(Row, Row2)
            For r = r1 To r2
                For c = c1 To c2
                    a(CellW(s, c, r))
                Next
            Next
            Changed()
        End Sub
        Private Sub Changed()
            UpdateBars()
            Invalidate()
        End Sub
#End Region

#Region "Addressing and cell properties"
        Public Property Col As Integer = 1
        Public Property Row As Integer = 1
        Public Property Col2 As Integer = 1
        Public Property Row2 As Integer = 1
        Public Property BlockMode As Boolean
        Public Property Sheet As Integer = 1                      ' the sheet the properties address
        Public Property Protect As Boolean = True                 ' locked cells are read-only while True
        Public Property ActiveSheet As Integer
            Get
                Return mShown
            End Get
            Set(ByVal value As Integer)
                EndEdit()
                mShown = Math.Max(1, value)
                Changed()
            End Set
        End Property

        ''' <summary>The text of the addressed cell (Control.Text).</summary>
        Public Overrides Property Text As String
            Get
                If sheets Is Nothing Then Return MyBase.Text
                Return TextAt(Cur(), Col, Row)
            End Get
            Set(ByVal value As String)
                If sheets Is Nothing Then MyBase.Text = value : Return
                Apply(Sub(x) x.Text = If(value, ""))
                SyncEditor()
            End Set
        End Property
        Public Property Value As Object
            Get
                Return Text
            End Get
            Set(ByVal value As Object)
                Text = CStr(value)
            End Set
        End Property
        Public Property CellTag As String
            Get
                Dim x As SpCell = Nothing
                Return If(Cur().Cells.TryGetValue(KeyOf(Col, Row), x), x.Tag, "")
            End Get
            Set(ByVal value As String)
                Apply(Sub(x) x.Tag = If(value, ""))
            End Set
        End Property
        Public Property CellType As Integer
            Get
                Return TypeAt(Cur(), Col, Row)
            End Get
            Set(ByVal value As Integer)
                Apply(Sub(x) x.Type = value)
            End Set
        End Property
        Public Property TypeHAlign As Integer
            Get
                Return Math.Max(0, Look(Cur(), Col, Row, Function(x) x.HAlign, -1))
            End Get
            Set(ByVal value As Integer)
                Apply(Sub(x) x.HAlign = value)
            End Set
        End Property
        Public Property FontBold As Boolean
            Get
                Return Look(Cur(), Col, Row, Function(x) x.Bold, -1) = 1
            End Get
            Set(ByVal value As Boolean)
                Apply(Sub(x) x.Bold = If(value, 1, 0))
            End Set
        End Property
        Public Property Lock As Boolean
            Get
                Return Look(Cur(), Col, Row, Function(x) x.Locked, -1) = 1
            End Get
            Set(ByVal value As Boolean)
                Apply(Sub(x) x.Locked = If(value, 1, 0))
            End Set
        End Property
        ''' <summary>The back colour of the addressed cell (of the control while the designer initializes it).</summary>
        Public Shadows Property BackColor As Color
            Get
                Dim v = Look(Cur(), Col, Row, Function(x) x.Back, Color.Empty)
                Return If(v.IsEmpty, MyBase.BackColor, v)
            End Get
            Set(ByVal value As Color)
                If initializing Then MyBase.BackColor = value Else Apply(Sub(x) x.Back = value)
            End Set
        End Property
        Public Shadows Property ForeColor As Color
            Get
                Dim v = Look(Cur(), Col, Row, Function(x) x.Fore, Color.Empty)
                Return If(v.IsEmpty, MyBase.ForeColor, v)
            End Get
            Set(ByVal value As Color)
                If initializing Then MyBase.ForeColor = value Else Apply(Sub(x) x.Fore = value)
            End Set
        End Property
        Public Property TypeButtonText As String
            Get
                Return Look(Cur(), Col, Row, Function(x) x.ButtonText, Nothing)
            End Get
            Set(ByVal value As String)
                Apply(Sub(x) x.ButtonText = value)
            End Set
        End Property
        ''' <summary>
        ''' This stub has no separate button colour. The getter returns the addressed cell's
        ''' BackColor, and the setter writes the cell's back colour, so it changes BackColor too. In
        ''' the OCX the button colour is a setting of its own.
        ''' </summary>
        Public Property TypeButtonColor As Color
            Get
                Return BackColor
            End Get
            Set(ByVal value As Color)
                Apply(Sub(x) x.Back = value)
            End Set
        End Property
        Public Property TypeButtonAlign As Integer                ' picture placement on a button: kept, not drawn
        Public Property TypeButtonPicture As Object               ' the button's picture: kept, not drawn
        ''' <summary>
        ''' This is one value for the whole control rather than a per-cell format, and drawing never
        ''' applies it, so number cells show their text as written. In the OCX, decimal places are
        ''' part of each number cell's type.
        ''' </summary>
        Public Property TypeNumberDecPlaces As Integer = 2
        Public Property TypeComboBoxList As String                ' items separated by Tab
            Get
                Return Look(Cur(), Col, Row, Function(x) x.List, Nothing)
            End Get
            Set(ByVal value As String)
                Apply(Sub(x) x.List = value)
            End Set
        End Property
        Public Property ColHidden As Boolean
            Get
                Dim x As SpCell = Nothing
                Return Cur().Cells.TryGetValue(KeyOf(Col, -1), x) AndAlso x.Hidden
            End Get
            Set(ByVal value As Boolean)
                CellW(Cur(), Col, -1).Hidden = value
                Changed()
            End Set
        End Property
        ''' <summary>Column width in characters.</summary>
        Public Sub set_ColWidth(ByVal col As Integer, ByVal width As Single)
            CellW(Cur(), col, -1).Width = width
            Changed()
        End Sub
        Public Sub AddCellSpan(ByVal col As Integer, ByVal row As Integer, ByVal numCols As Integer, ByVal numRows As Integer)
            Cur().Spans.Add(New Rectangle(col, row, numCols, numRows))
            Changed()
        End Sub
        Public Sub SetText(ByVal col As Integer, ByVal row As Integer, ByVal value As Object)
            CellW(Cur(), col, row).Text = If(CStr(value), "")
            SyncEditor()
            Changed()
        End Sub
#End Region

#Region "Sheet size, active cell, rows"
        Public Property MaxRows As Integer
            Get
                Return Cur().MaxR
            End Get
            Set(ByVal value As Integer)
                Dim s = Cur()
                value = Math.Max(0, value)
                If s Is Shown() AndAlso editing AndAlso editR > value Then EndEdit()
                For Each k In New List(Of Long)(s.Cells.Keys)
                    If RowOf(k) > value Then s.Cells.Remove(k)
                Next
                s.Spans.RemoveAll(Function(sp) sp.Y > value)
                s.MaxR = value : s.FixedR = True
                s.ActR = Math.Max(1, Math.Min(s.ActR, value))
                s.Top = Math.Max(1, Math.Min(s.Top, value))
                Changed()
            End Set
        End Property
        Public Property MaxCols As Integer
            Get
                Return Cur().MaxC
            End Get
            Set(ByVal value As Integer)
                Dim s = Cur()
                value = Math.Max(0, value)
                If s Is Shown() AndAlso editing AndAlso editC > value Then EndEdit()
                For Each k In New List(Of Long)(s.Cells.Keys)
                    If ColOf(k) > value Then s.Cells.Remove(k)
                Next
                s.Spans.RemoveAll(Function(sp) sp.X > value)
                s.MaxC = value : s.FixedC = True
                s.ActC = Math.Max(1, Math.Min(s.ActC, value))
                s.Left = Math.Max(1, Math.Min(s.Left, value))
                Changed()
            End Set
        End Property
        Public ReadOnly Property ActiveRow As Integer
            Get
                Return Cur().ActR
            End Get
        End Property
        Public ReadOnly Property ActiveCol As Integer
            Get
                Return Cur().ActC
            End Get
        End Property
        Public Property TopRow As Integer
            Get
                Return Cur().Top
            End Get
            Set(ByVal value As Integer)
                Cur().Top = Math.Max(1, value)
                Changed()
            End Set
        End Property
        Public Sub SetActiveCell(ByVal col As Integer, ByVal row As Integer)
            Dim s = Cur()
            If col < 1 OrElse row < 1 OrElse col > LastCol(s) OrElse row > s.MaxR Then Return
            If s Is Shown() Then EndEdit()
            If row <> s.ActR Then rowDirty = False
            s.ActC = col : s.ActR = row
            If s Is Shown() Then ShowCell(col, row)
            Changed()
        End Sub
        ''' <summary>0 = make Col/Row the active cell, 1 = scroll to it, 5 = delete row Row.</summary>
        Public WriteOnly Property Action As Integer
            Set(ByVal value As Integer)
                ' Only the values 0, 1 and 5 do anything here, and any other value is ignored
                ' without an error. The OCX defines further actions, such as clearing cells and
                ' inserting rows.
                Select Case value
                    Case 0 : SetActiveCell(Col, Row)
                    Case 1 : If Cur() Is Shown() Then ShowCell(Col, Row) : Changed()
                    Case 5 : DeleteRows(Row, 1)
                End Select
            End Set
        End Property
        ''' <summary>Inserts n blank rows before row; MaxRows stays, so the last rows drop out.</summary>
        Public Sub InsertRows(ByVal row As Integer, ByVal n As Integer)
            ShiftRows(row, n)
        End Sub
        ''' <summary>Deletes n rows from row on; MaxRows stays, so blank rows come in at the end.</summary>
        Public Sub DeleteRows(ByVal row As Integer, ByVal n As Integer)
            ShiftRows(row, -n)
        End Sub
        Private Sub ShiftRows(ByVal row As Integer, ByVal n As Integer)
            Dim s = Cur(), moved As New Dictionary(Of Long, SpCell)
            If s Is Shown() Then EndEdit()
            For Each kv In s.Cells
                Dim r = RowOf(kv.Key)
                If row >= 1 AndAlso r >= row Then
                    If r < row - n Then Continue For
                    r += n
                    If s.FixedR AndAlso r > s.MaxR Then Continue For
                End If
                moved(KeyOf(ColOf(kv.Key), r)) = kv.Value
            Next
            s.Cells = moved
            For i = s.Spans.Count - 1 To 0 Step -1
                Dim sp = s.Spans(i)
                If row < 1 OrElse sp.Y < row Then Continue For
                If sp.Y < row - n Then s.Spans.RemoveAt(i) Else sp.Y += n : s.Spans(i) = sp
            Next
            If Not s.FixedR Then s.MaxR = Math.Max(0, s.MaxR + n)
            Changed()
        End Sub
        Public Property PrintColHeaders As Boolean                ' printing setting: kept
#End Region

#Region "Export"
        ''' <summary>Writes the range (row 0 / col 0 = headers, hidden rows and columns left out) as an HTML table.</summary>
        Public Function ExportRangeToHTML(ByVal col As Integer, ByVal row As Integer, ByVal col2 As Integer, ByVal row2 As Integer,
                                          ByVal fileName As String, ByVal append As Boolean, ByVal logFile As String) As Boolean
            Dim s = Cur(), b As New StringBuilder("<table border=1 cellspacing=0 cellpadding=2>" & vbCrLf)
            For r = row To row2
                If r > 0 AndAlso RowHid(s, r) Then Continue For
                b.Append("<tr>")
                For c = col To col2
                    If c > 0 AndAlso ColW(s, c) = 0 Then Continue For
                    Dim tg = If(r = 0, "th", "td")
                    b.Append("<" & tg & ">" & Net.WebUtility.HtmlEncode(ShownText(s, c, r)) & "</" & tg & ">")
                Next
                b.Append("</tr>" & vbCrLf)
            Next
            b.Append("</table>" & vbCrLf)
            If append Then File.AppendAllText(fileName, b.ToString()) Else File.WriteAllText(fileName, b.ToString())
            ' logFile is ignored, and the result is True whenever no exception escapes. A failed
            ' write throws from the file call instead of returning False as the OCX does.
            Return True
        End Function

        ''' <summary>Writes the sheet as a workbook (.xlsx content whatever the name) whose one sheet "Sheet1" holds
        ''' cell (r, c) at row r, column c.</summary>
        Public Function ExportExcelBook(ByVal fileName As String, ByVal logFile As String) As Boolean
            Dim s = Cur()
            Using wb As New ClosedXML.Excel.XLWorkbook(), fs As New FileStream(fileName, FileMode.Create)
                Dim ws = wb.Worksheets.Add("Sheet1")
                For Each kv In s.Cells
                    Dim r = RowOf(kv.Key), c = ColOf(kv.Key), t = kv.Value.Text, d As Double
                    If r < 1 OrElse c < 1 OrElse r > s.MaxR OrElse c > s.MaxC OrElse t = "" Then Continue For
                    If Double.TryParse(t, NumberStyles.AllowLeadingSign Or NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture, d) _
                       AndAlso Not (t.Length > 1 AndAlso t.StartsWith("0") AndAlso Not t.StartsWith("0.")) Then
                        ws.Cell(r, c).Value = d
                    Else
                        ws.Cell(r, c).Value = t
                    End If
                Next
                wb.SaveAs(fs)
            End Using
            ' As in the HTML export, logFile is ignored. Any failure of the file or the workbook
            ' throws rather than giving False.
            Return True
        End Function
#End Region

#Region "Layout and painting"
        Private Function RowH() As Integer
            Return Font.Height + 5
        End Function
        Private Function ColW(ByVal s As SpSheet, ByVal c As Integer) As Integer
            Dim x As SpCell = Nothing
            If s.Cells.TryGetValue(KeyOf(c, -1), x) Then
                If x.Hidden Then Return 0
                If x.Width >= 0 Then Return CInt(x.Width * 7)
            End If
            Return 64
        End Function
        Private Function RowHid(ByVal s As SpSheet, ByVal r As Integer) As Boolean
            Dim x As SpCell = Nothing
            Return s.Cells.TryGetValue(KeyOf(-1, r), x) AndAlso x.Hidden
        End Function
        Private Function ColName(ByVal c As Integer) As String
            Dim n = ""
            Do
                c -= 1 : n = ChrW(65 + c Mod 26) & n : c \= 26
            Loop While c > 0
            Return n
        End Function
        ' What a cell shows: headers default to A, B ... and 1, 2 ...; a button shows its caption.
        Private Function ShownText(ByVal s As SpSheet, ByVal c As Integer, ByVal r As Integer) As String
            Dim t = TextAt(s, c, r)
            If r >= 1 AndAlso c >= 1 AndAlso TypeAt(s, c, r) = TButton Then Return If(Look(s, c, r, Function(x) x.ButtonText, Nothing), t)
            If t <> "" OrElse (r >= 1 AndAlso c >= 1) OrElse (r = 0 AndAlso c = 0) Then Return t
            Return If(r = 0, ColName(c), CStr(r))
        End Function
        ' The last column shown and enterable: MaxCols, or while the code has not set it, at least as many as fit the width.
        Private Function LastCol(ByVal s As SpSheet) As Integer
            Return If(s.FixedC, s.MaxC, Math.Max(s.MaxC, (ClientSize.Width - HdrW - vs.Width) \ 64))
        End Function
        Private Function VisibleRows() As Integer
            Return Math.Max(1, (ClientSize.Height - HdrH - hs.Height) \ RowH())
        End Function
        ' The span (col, row, cols, rows) that covers a cell, or Empty.
        Private Function SpanAt(ByVal s As SpSheet, ByVal c As Integer, ByVal r As Integer) As Rectangle
            For Each sp In s.Spans
                If c >= sp.X AndAlso c < sp.Right AndAlso r >= sp.Y AndAlso r < sp.Bottom Then Return sp
            Next
            Return Rectangle.Empty
        End Function
        Private Function CellRect(ByVal s As SpSheet, ByVal c As Integer, ByVal r As Integer) As Rectangle
            If r < s.Top OrElse c < s.Left Then Return Rectangle.Empty
            Dim x = HdrW, y = HdrH
            For i = s.Left To c - 1 : x += ColW(s, i) : Next
            For i = s.Top To r - 1
                If Not RowHid(s, i) Then y += RowH()
            Next
            Return New Rectangle(x, y, ColW(s, c), RowH())
        End Function
        ' The (col, row) under a point; 0 = header, -1 = none.
        Private Function HitCell(ByVal s As SpSheet, ByVal px As Integer, ByVal py As Integer) As Point
            Dim c = -1, r = -1, x = HdrW, y = HdrH
            If px < HdrW Then c = 0
            For i = s.Left To LastCol(s)
                If c <> -1 OrElse x > px Then Exit For
                If px < x + ColW(s, i) Then c = i
                x += ColW(s, i)
            Next
            If py < HdrH Then r = 0
            For i = s.Top To s.MaxR
                If r <> -1 OrElse y > py Then Exit For
                If RowHid(s, i) Then Continue For
                If py < y + RowH() Then r = i
                y += RowH()
            Next
            Dim sp = SpanAt(s, c, r)
            Return If(sp.IsEmpty, New Point(c, r), sp.Location)
        End Function
        Private Sub ShowCell(ByVal c As Integer, ByVal r As Integer)
            Dim s = Shown(), n = VisibleRows(), w = ClientSize.Width - HdrW - vs.Width
            If r < s.Top Then s.Top = Math.Max(1, r)
            If r >= s.Top + n Then s.Top = r - n + 1
            If c < s.Left Then s.Left = Math.Max(1, c)
            Do While s.Left < c
                Dim sum = 0
                For i = s.Left To c : sum += ColW(s, i) : Next
                If sum <= w Then Exit Do
                s.Left += 1
            Loop
        End Sub
        Private Sub UpdateBars()
            If vs Is Nothing Then Return
            Dim s = Shown()
            SetBar(vs, s.MaxR, s.Top, VisibleRows())
            SetBar(hs, LastCol(s), s.Left, 4)
        End Sub
        Private Sub SetBar(ByVal b As ScrollBar, ByVal max As Integer, ByVal v As Integer, ByVal page As Integer)
            Dim m = Math.Max(1, max) + page - 1, nv = Math.Max(1, Math.Min(v, Math.Max(1, max)))
            If b.Maximum = m AndAlso b.LargeChange = page AndAlso b.Value = nv Then Return
            b.Minimum = 1 : b.Value = 1 : b.LargeChange = page : b.Maximum = m : b.Value = nv
        End Sub
        Private Sub Bar_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles vs.Scroll, hs.Scroll
            EndEdit()
            If sender Is vs Then Shown().Top = vs.Value Else Shown().Left = hs.Value
            Invalidate()
        End Sub
        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            UpdateBars()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim s = Shown(), g = e.Graphics, h = RowH(), wMax = ClientSize.Width - vs.Width, hMax = ClientSize.Height - hs.Height
            g.Clear(MyBase.BackColor)
            Using bold As New Font(Font, FontStyle.Bold), pen As New Pen(Color.LightGray)
                Dim x = HdrW, y = HdrH
                DrawHeader(g, New Rectangle(0, 0, HdrW, HdrH), "")
                For c = s.Left To LastCol(s)
                    If x >= wMax Then Exit For
                    If ColW(s, c) > 0 Then DrawHeader(g, New Rectangle(x, 0, ColW(s, c), HdrH), ShownText(s, c, 0))
                    x += ColW(s, c)
                Next
                For r = s.Top To s.MaxR
                    If y >= hMax Then Exit For
                    If RowHid(s, r) Then Continue For
                    DrawHeader(g, New Rectangle(0, y, HdrW, h), ShownText(s, 0, r))
                    x = HdrW
                    For c = s.Left To LastCol(s)
                        If x >= wMax Then Exit For
                        Dim w = ColW(s, c), sp = SpanAt(s, c, r), rc = New Rectangle(x, y, w, h)
                        x += w
                        If w = 0 OrElse (Not sp.IsEmpty AndAlso sp.Location <> New Point(c, r)) Then Continue For
                        If Not sp.IsEmpty Then
                            rc.Width = 0
                            For i = c To sp.Right - 1 : rc.Width += ColW(s, i) : Next
                            rc.Height = h * sp.Height
                        End If
                        DrawCell(g, s, c, r, rc, bold, pen)
                    Next
                    y += h
                Next
                If s.ActR <= s.MaxR AndAlso s.ActC <= LastCol(s) Then
                    Dim a = CellRect(s, s.ActC, s.ActR)
                    If Not a.IsEmpty Then
                        Using p As New Pen(If(ContainsFocus, Color.Black, Color.Gray), 2)
                            g.DrawRectangle(p, a.X + 1, a.Y + 1, a.Width - 2, a.Height - 2)
                        End Using
                    End If
                End If
            End Using
        End Sub
        Private Sub DrawHeader(ByVal g As Graphics, ByVal rc As Rectangle, ByVal t As String)
            ControlPaint.DrawButton(g, rc, ButtonState.Normal)
            TextRenderer.DrawText(g, t, Font, rc, SystemColors.ControlText, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix)
        End Sub
        Private Sub DrawCell(ByVal g As Graphics, ByVal s As SpSheet, ByVal c As Integer, ByVal r As Integer, ByVal rc As Rectangle, ByVal bold As Font, ByVal pen As Pen)
            Dim t = TypeAt(s, c, r), back = Look(s, c, r, Function(x) x.Back, Color.Empty), fore = Look(s, c, r, Function(x) x.Fore, Color.Empty)
            Dim al = Look(s, c, r, Function(x) x.HAlign, -1), txt = TextAt(s, c, r), inner = Rectangle.Inflate(rc, -2, 0)
            If Not back.IsEmpty Then
                Using br As New SolidBrush(back)
                    g.FillRectangle(br, rc)
                End Using
            End If
            If al = -1 Then al = If(t = TNumber OrElse t = TFloat, 1, 0)
            Select Case t
                Case TButton
                    ControlPaint.DrawButton(g, Rectangle.Inflate(rc, -1, -1), ButtonState.Normal)
                    txt = ShownText(s, c, r) : al = 2
                Case TCheck
                    Dim sz = Math.Min(13, rc.Height - 2)
                    ControlPaint.DrawCheckBox(g, New Rectangle(rc.X + (rc.Width - sz) \ 2, rc.Y + (rc.Height - sz) \ 2, sz, sz),
                                              If(Val(txt) <> 0 OrElse txt = "True", ButtonState.Checked, ButtonState.Normal))
                    txt = ""
                Case TCombo
                    ControlPaint.DrawComboButton(g, New Rectangle(rc.Right - 15, rc.Y + 1, 14, rc.Height - 2), ButtonState.Normal)
                    inner.Width -= 15
            End Select
            Dim f = TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix Or TextFormatFlags.SingleLine Or
                    If(al = 1, TextFormatFlags.Right, If(al = 2, TextFormatFlags.HorizontalCenter, TextFormatFlags.Left))
            TextRenderer.DrawText(g, txt, If(Look(s, c, r, Function(x) x.Bold, -1) = 1, bold, Font), inner, If(fore.IsEmpty, MyBase.ForeColor, fore), f)
            g.DrawLine(pen, rc.Right - 1, rc.Y, rc.Right - 1, rc.Bottom - 1)
            g.DrawLine(pen, rc.X, rc.Bottom - 1, rc.Right - 1, rc.Bottom - 1)
        End Sub
#End Region

#Region "Editing"
        Private Function CanEdit(ByVal s As SpSheet, ByVal c As Integer, ByVal r As Integer) As Boolean
            Dim t = TypeAt(s, c, r)
            Return Enabled AndAlso c >= 1 AndAlso r >= 1 AndAlso c <= LastCol(s) AndAlso r <= s.MaxR AndAlso t <> TStatic AndAlso t <> TButton AndAlso
                   Not (Protect AndAlso Look(s, c, r, Function(x) x.Locked, -1) = 1)
        End Function
        ' Puts the editor on the active cell; first = the typed character that replaces the text.
        Private Sub BeginEdit(ByVal first As String)
            Dim s = Shown(), c = s.ActC, r = s.ActR, t = TypeAt(s, c, r)
            If editing OrElse Not CanEdit(s, c, r) OrElse t = TCheck Then Return
            ShowCell(c, r) : UpdateBars()
            Dim rc = CellRect(s, c, r)
            orig = TextAt(s, c, r) : editC = c : editR = r : editing = True
            syncing = True
            If t = TCombo Then
                cb.Items.Clear()
                Dim l = Look(s, c, r, Function(x) x.List, Nothing)
                If l IsNot Nothing Then cb.Items.AddRange(l.Split(ControlChars.Tab))
                cb.SelectedIndex = cb.Items.IndexOf(orig)
                cb.Bounds = rc : cb.Visible = True : cb.Focus()
                syncing = False
            Else
                tb.Text = orig
                Dim al = Look(s, c, r, Function(x) x.HAlign, -1)
                tb.TextAlign = If(al = 1 OrElse (al = -1 AndAlso (t = TNumber OrElse t = TFloat)), HorizontalAlignment.Right, If(al = 2, HorizontalAlignment.Center, HorizontalAlignment.Left))
                tb.Bounds = New Rectangle(rc.X + 2, rc.Y + 2, Math.Max(4, rc.Width - 4), Math.Max(4, rc.Height - 4))
                tb.Visible = True : tb.Focus()
                syncing = False
                If first IsNot Nothing Then tb.Text = first : tb.SelectionStart = tb.TextLength Else tb.SelectAll()
            End If
        End Sub
        Private Sub EndEdit(Optional ByVal cancel As Boolean = False, Optional ByVal refocus As Boolean = True)
            If Not editing Then Return
            editing = False
            If cancel Then CellW(Shown(), editC, editR).Text = orig
            If refocus AndAlso (tb.Focused OrElse cb.Focused) Then Focus()
            tb.Visible = False : cb.Visible = False
            Changed()
        End Sub
        ' Code wrote the text of the cell being edited: show it in the editor.
        Private Sub SyncEditor()
            If Not editing OrElse Cur() IsNot Shown() OrElse Not tb.Visible Then Return
            Dim t = TextAt(Shown(), editC, editR)
            If tb.Text = t Then Return
            syncing = True : tb.Text = t : tb.SelectionStart = t.Length : syncing = False
        End Sub
        Private Sub Editor_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tb.TextChanged, cb.SelectedIndexChanged
            If Not editing OrElse syncing Then Return
            CellW(Shown(), editC, editR).Text = If(sender Is tb, tb.Text, cb.Text)
            rowDirty = True
            RaiseEvent EditChange(Me, New _DSpreadEvents_EditChangeEvent With {.col = editC, .row = editR})
            If sender Is cb Then RaiseEvent ComboSelChange(Me, New _DSpreadEvents_ComboSelChangeEvent With {.col = editC, .row = editR})
            Invalidate()
        End Sub
        Private Sub Editor_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles tb.Leave, cb.Leave
            EndEdit(False, False)
        End Sub
        ' A click or Space on a button or check box cell.
        Private Sub Press(ByVal c As Integer, ByVal r As Integer)
            Dim s = Shown(), t = TypeAt(s, c, r)
            If t = TButton Then
                RaiseEvent ButtonClicked(Me, New _DSpreadEvents_ButtonClickedEvent With {.col = c, .row = r, .buttonDown = 0})
            ElseIf t = TCheck AndAlso Enabled AndAlso Not (Protect AndAlso Look(s, c, r, Function(x) x.Locked, -1) = 1) Then
                Dim x = CellW(s, c, r), nowOn = Not (Val(x.Text) <> 0 OrElse x.Text = "True")
                x.Text = If(nowOn, "1", "0") : rowDirty = True
                Changed()
                RaiseEvent ButtonClicked(Me, New _DSpreadEvents_ButtonClickedEvent With {.col = c, .row = r, .buttonDown = CShort(If(nowOn, 1, 0))})
            ElseIf t = TCombo Then
                BeginEdit(Nothing)
            End If
        End Sub
#End Region

#Region "Keys and mouse"
        Protected Overrides Function IsInputKey(ByVal k As Keys) As Boolean
            Select Case k And Keys.KeyCode
                Case Keys.Enter, Keys.Escape, Keys.Up, Keys.Down, Keys.Left, Keys.Right : Return True
            End Select
            Return MyBase.IsInputKey(k)
        End Function
        Private Function ShiftBits(ByVal m As Keys) As Short
            Return CShort(If((m And Keys.Shift) <> 0, 1, 0) + If((m And Keys.Control) <> 0, 2, 0) + If((m And Keys.Alt) <> 0, 4, 0))
        End Function
        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            KeyDownCore(e)
        End Sub
        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            KeyPressCore(e)
        End Sub
        Protected Overrides Sub OnKeyUp(ByVal e As KeyEventArgs)
            MyBase.OnKeyUp(e)
            KeyUpCore(e)
        End Sub
        Private Sub Editor_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tb.KeyDown, cb.KeyDown
            KeyDownCore(e)
        End Sub
        Private Sub Editor_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles tb.KeyPress, cb.KeyPress
            KeyPressCore(e)
        End Sub
        Private Sub Editor_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tb.KeyUp, cb.KeyUp
            KeyUpCore(e)
        End Sub
        ' KeyDownEvent first (keyCode set to 0 by the handler cancels the key), then the grid's own action:
        ' Enter ends editing, Escape undoes it, arrows move the active cell (Advance past the edge), Space presses.
        Private Sub KeyDownCore(ByVal e As KeyEventArgs)
            Dim a As New _DSpreadEvents_KeyDownEvent With {.keyCode = CShort(e.KeyCode And Keys.KeyCode And &HFF), .shift = ShiftBits(e.Modifiers)}
            RaiseEvent KeyDownEvent(Me, a)
            If a.keyCode = 0 Then e.Handled = True : e.SuppressKeyPress = True : Return
            Dim s = Shown()
            Select Case e.KeyCode
                Case Keys.Enter
                    EndEdit() : e.Handled = True
                Case Keys.Escape
                    If editing Then EndEdit(True) : e.Handled = True
                Case Keys.Up, Keys.Down
                    If editing AndAlso cb.Visible Then Return
                    EndEdit() : MoveBy(0, If(e.KeyCode = Keys.Down, 1, -1)) : e.Handled = True
                Case Keys.Left, Keys.Right
                    If editing Then Return
                    MoveBy(If(e.KeyCode = Keys.Right, 1, -1), 0) : e.Handled = True
                Case Keys.Space
                    If Not editing AndAlso (TypeAt(s, s.ActC, s.ActR) = TButton OrElse TypeAt(s, s.ActC, s.ActR) = TCheck) Then
                        Press(s.ActC, s.ActR) : e.Handled = True : e.SuppressKeyPress = True
                    End If
            End Select
        End Sub
        ' KeyPressEvent first (keyAscii 0 cancels, another code replaces the key); a printable key on a cell
        ' that is not being edited starts editing with it; number cells take digits, '.' and '-' only.
        Private Sub KeyPressCore(ByVal e As KeyPressEventArgs)
            Dim a As New _DSpreadEvents_KeyPressEvent With {.keyAscii = CShort(AscW(e.KeyChar))}
            RaiseEvent KeyPressEvent(Me, a)
            If a.keyAscii = 0 Then e.Handled = True : Return
            Dim s = Shown(), ch = ChrW(a.keyAscii), t = TypeAt(s, s.ActC, s.ActR)
            If Char.IsControl(ch) Then Return
            e.Handled = True
            If (t = TNumber OrElse t = TFloat) AndAlso "0123456789.-".IndexOf(ch) < 0 Then Return
            If Not editing Then
                BeginEdit(ch.ToString())
            ElseIf tb.Visible Then
                tb.SelectedText = ch.ToString()
            Else
                e.Handled = False
            End If
        End Sub
        Private Sub KeyUpCore(ByVal e As KeyEventArgs)
            Dim a As New _DSpreadEvents_KeyUpEvent With {.keyCode = CShort(e.KeyCode And Keys.KeyCode And &HFF), .shift = ShiftBits(e.Modifiers)}
            RaiseEvent KeyUpEvent(Me, a)
            If a.keyCode = 0 Then e.Handled = True
        End Sub
        Private Sub MoveBy(ByVal dc As Integer, ByVal dr As Integer)
            Dim s = Shown(), c = s.ActC, r = s.ActR
            Do
                c += dc : r += dr
                If c < 1 OrElse r < 1 OrElse c > LastCol(s) OrElse r > s.MaxR Then
                    RaiseEvent Advance(Me, New _DSpreadEvents_AdvanceEvent With {.advanceNext = dc + dr > 0})
                    Return
                End If
            Loop While (dc <> 0 AndAlso ColW(s, c) = 0) OrElse (dr <> 0 AndAlso RowHid(s, r))
            UserMove(c, r)
        End Sub
        ' The user moves the active cell; LeaveRow may cancel a change of row.
        Private Sub UserMove(ByVal c As Integer, ByVal r As Integer)
            Dim s = Shown()
            If r <> s.ActR Then
                Dim full = True
                For i = 1 To s.MaxC
                    If ColW(s, i) > 0 AndAlso TextAt(s, i, s.ActR) = "" Then full = False
                Next
                Dim a As New _DSpreadEvents_LeaveRowEvent With {.row = s.ActR, .rowWasLast = s.ActR = s.MaxR, .rowChanged = rowDirty,
                                                                .allCellsHaveData = full, .newRow = r, .newRowIsLast = r = s.MaxR}
                RaiseEvent LeaveRow(Me, a)
                If a.cancel Then Return
                rowDirty = False
            End If
            EndEdit()
            s.ActC = c : s.ActR = r
            ShowCell(c, r)
            Changed()
        End Sub
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If Not ContainsFocus Then Focus()
            Dim s = Shown(), p = HitCell(s, e.X, e.Y)
            If p.X >= 1 AndAlso p.Y >= 1 AndAlso (p.X <> s.ActC OrElse p.Y <> s.ActR) Then EndEdit() : UserMove(p.X, p.Y)
        End Sub
        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            Dim p = HitCell(Shown(), e.X, e.Y)
            If p.X < 0 OrElse p.Y < 0 Then Return
            RaiseEvent ClickEvent(Me, New _DSpreadEvents_ClickEvent With {.col = p.X, .row = p.Y})
            If p.X >= 1 AndAlso p.Y >= 1 Then Press(p.X, p.Y)
        End Sub
        Protected Overrides Sub OnMouseDoubleClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            Dim s = Shown(), p = HitCell(s, e.X, e.Y)
            If p.X < 0 OrElse p.Y < 0 Then Return
            RaiseEvent DblClick(Me, New _DSpreadEvents_DblClickEvent With {.col = p.X, .row = p.Y})
            If p.X = s.ActC AndAlso p.Y = s.ActR Then BeginEdit(Nothing)
        End Sub
        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            RaiseEvent MouseMoveEvent(Me, New _DSpreadEvents_MouseMoveEvent With {.button = CShort(CInt(e.Button) >> 20), .shift = ShiftBits(ModifierKeys), .x = e.X, .y = e.Y})
        End Sub
        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            Dim s = Shown()
            EndEdit()
            s.Top = Math.Max(1, Math.Min(Math.Max(1, s.MaxR), s.Top - Math.Sign(e.Delta) * 3))
            Changed()
        End Sub
#End Region
    End Class
End Namespace
