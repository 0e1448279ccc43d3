' Stand-in for the chart control of System.Windows.Forms.DataVisualization.Charting (Mono ships the
' assembly, but adding a ChartArea throws NotImplementedException there). It keeps the series, areas,
' legends and titles the forms set and draws column or line series with System.Drawing: value axis with
' grid, one slot per point with its X label, value labels, a legend, docked titles and a simple depth
' effect when Area3DStyle.Enable3D is set.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace System.Windows.Forms.DataVisualization.Charting
    Public Enum SeriesChartType
        Line = 3
        Column = 10
    End Enum
    Public Enum GradientStyle
        None = 0
        TopBottom = 2
    End Enum
    Public Enum ChartDashStyle
        NotSet = 0
        Dot = 4
        Solid = 5
    End Enum
    Public Enum Docking
        Top = 0
        Bottom = 2
        Left = 3
    End Enum
    Public Enum IntervalAutoMode
        FixedCount = 0
        VariableCount = 1
    End Enum

    Public MustInherit Class ChartNamedElement
        Friend Owner As Chart
        Public Property Name As String

        Friend Sub Changed()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub
    End Class

    ''' <summary>Elements of a chart, found by index or by Name; adding one redraws the chart.</summary>
    Public Class ChartNamedElementCollection(Of T As ChartNamedElement)
        Inherits Collection(Of T)
        Private ReadOnly Owner As Chart

        Friend Sub New(owner As Chart)
            Me.Owner = owner
        End Sub

        Default Public Overloads ReadOnly Property Item(name As String) As T
            Get
                For Each e In Me
                    If e.Name = name Then Return e
                Next
                Throw New ArgumentException("No chart element named '" & name & "'.")
            End Get
        End Property

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            item.Owner = Owner
            MyBase.InsertItem(index, item)
            Owner.Invalidate()
        End Sub
    End Class

    Public Class Title
        Inherits ChartNamedElement
        Public Property Text As String = ""
        Public Property Font As New Font("Microsoft Sans Serif", 8)
        Public Property ForeColor As Color = Color.Black
        Public Property Docking As Docking = Docking.Top
        Public Property DockingOffset As Integer
    End Class

    Public Class Legend
        Inherits ChartNamedElement
    End Class

    Public Class Grid
        Public Property LineDashStyle As ChartDashStyle = ChartDashStyle.Solid
    End Class

    Public Class Axis
        ''' <summary>
        ''' IntervalAutoMode and IsLabelAutoFit are only stored; OnPaint reads neither, so unlike
        ''' the library they change nothing on the axes.
        ''' </summary>
        Public Property IntervalAutoMode As IntervalAutoMode
        Public Property IsLabelAutoFit As Boolean = True
        Public ReadOnly Property MajorGrid As New Grid
    End Class

    Public Class ChartArea3DStyle
        Friend Area As ChartArea
        Private Enabled As Boolean
        ''' <summary>
        ''' Inclination and IsRightAngleAxes are only stored: the 3D look here is a fixed 8-pixel
        ''' offset, not the library's projection by these settings.
        ''' </summary>
        Public Property Inclination As Integer = 30
        Public Property IsRightAngleAxes As Boolean = True
        Public Property Enable3D As Boolean
            Get
                Return Enabled
            End Get
            Set(value As Boolean)
                Enabled = value : Area.Changed()
            End Set
        End Property
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement
        Public Property BackColor As Color = Color.White
        ''' <summary>
        ''' Only BackColor fills the plot; the area's BackSecondaryColor is not painted here.
        ''' </summary>
        Public Property BackSecondaryColor As Color
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property Area3DStyle As New ChartArea3DStyle With {.Area = Me}

        Public Sub New()
        End Sub

        Public Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    ''' <summary>Look of a series (and of its points in the real library).</summary>
    Public Class DataPointCustomProperties
        Inherits ChartNamedElement
        ''' <summary>
        ''' Custom properties are only stored and given back; no drawing here reads them.
        ''' </summary>
        Private ReadOnly Custom As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Public Property Color As Color
        Public Property BackSecondaryColor As Color
        Public Property BackGradientStyle As GradientStyle
        Public Property IsValueShownAsLabel As Boolean
        Public Property LabelAngle As Integer

        ''' <summary>Custom properties as "Name=Value, Name=Value".</summary>
        Public Property CustomProperties As String
            Get
                Return String.Join(", ", Custom.Select(Function(kv) kv.Key & "=" & kv.Value))
            End Get
            Set(value As String)
                Custom.Clear()
                For Each part In value.Split(","c)
                    Dim kv = part.Split("="c)
                    If kv.Length = 2 Then Custom(kv(0).Trim) = kv(1).Trim
                Next
            End Set
        End Property

        Default Public Property Item(name As String) As String
            Get
                Return If(Custom.ContainsKey(name), Custom(name), "")
            End Get
            Set(value As String)
                Custom(name) = value
            End Set
        End Property
    End Class

    Public Class DataPointCollection
        Friend ReadOnly Series As Series
        Friend ReadOnly Labels As New List(Of String)
        Friend ReadOnly Values As New List(Of Double)

        Friend Sub New(series As Series)
            Me.Series = series
        End Sub

        ''' <summary>Adds a point; a text X value becomes the point's axis label. Returns its index.</summary>
        Public Function AddXY(xValue As Object, ParamArray yValue As Object()) As Integer
            Labels.Add(If(xValue Is Nothing OrElse IsDBNull(xValue), "", xValue.ToString))
            ' Only the first Y value is kept and any further ones are dropped, unlike the library,
            ' which keeps all Y values of a point; the X value survives only as its label text.
            Values.Add(If(yValue.Length = 0 OrElse yValue(0) Is Nothing OrElse IsDBNull(yValue(0)), 0, Convert.ToDouble(yValue(0))))
            Series.Changed()
            Return Values.Count - 1
        End Function
    End Class

    Public Class Series
        Inherits DataPointCustomProperties
        Private Type As SeriesChartType = SeriesChartType.Column
        ''' <summary>
        ''' ChartArea and Legend are stored but never read: every series is drawn in the first area
        ''' and listed in the one legend, whereas the library places each series by these names.
        ''' </summary>
        Public Property ChartArea As String = ""
        Public Property Legend As String = ""
        ''' <summary>
        ''' YValuesPerPoint is only stored; the points keep one value each whatever it is set to.
        ''' </summary>
        Public Property YValuesPerPoint As Integer = 1
        Public ReadOnly Property Points As DataPointCollection

        Public Sub New()
            Points = New DataPointCollection(Me)
        End Sub

        Public Property ChartType As SeriesChartType
            Get
                Return Type
            End Get
            Set(value As SeriesChartType)
                Type = value : Changed()
            End Set
        End Property
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Private Shared ReadOnly Palette As Color() = {Color.FromArgb(65, 140, 240), Color.FromArgb(252, 180, 65), Color.FromArgb(224, 64, 10),
            Color.FromArgb(5, 100, 146), Color.FromArgb(191, 191, 191), Color.FromArgb(26, 59, 105)}
        Public ReadOnly Property Series As ChartNamedElementCollection(Of Series)
        Public ReadOnly Property ChartAreas As ChartNamedElementCollection(Of ChartArea)
        Public ReadOnly Property Legends As ChartNamedElementCollection(Of Legend)
        Public ReadOnly Property Titles As ChartNamedElementCollection(Of Title)

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.AllPaintingInWmPaint Or
                     ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            Series = New ChartNamedElementCollection(Of Series)(Me)
            ChartAreas = New ChartNamedElementCollection(Of ChartArea)(Me)
            Legends = New ChartNamedElementCollection(Of Legend)(Me)
            Titles = New ChartNamedElementCollection(Of Title)(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private Function SeriesColor(s As Series) As Color
            Return If(s.Color.IsEmpty, Palette(Series.IndexOf(s) Mod Palette.Length), s.Color)
        End Function

        Private Shared Function NiceStep(range As Double) As Double
            Dim raw = range / 5, mag = Math.Pow(10, Math.Floor(Math.Log10(raw))), f = raw / mag
            Return mag * If(f <= 1, 1, If(f <= 2, 2, If(f <= 5, 5, 10)))
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics, r = New RectangleF(4, 4, Width - 8, Height - 8)
            g.SmoothingMode = SmoothingMode.AntiAlias
            ' Titles take the edge they are docked to.
            For Each t In Titles
                Dim sz = g.MeasureString(t.Text, t.Font)
                Using b As New SolidBrush(t.ForeColor)
                    Select Case t.Docking
                        Case Docking.Left
                            Dim st = g.Save()
                            g.TranslateTransform(r.Left, r.Top + (r.Height + sz.Width) / 2)
                            g.RotateTransform(-90)
                            g.DrawString(t.Text, t.Font, b, 0, 0)
                            g.Restore(st)
                            r = New RectangleF(r.Left + sz.Height + 2, r.Top, r.Width - sz.Height - 2, r.Height)
                        Case Docking.Bottom
                            g.DrawString(t.Text, t.Font, b, r.Left + (r.Width - sz.Width) / 2, r.Bottom - sz.Height)
                            r.Height -= sz.Height + 2
                        Case Else
                            g.DrawString(t.Text, t.Font, b, r.Left + (r.Width - sz.Width) / 2, r.Top)
                            r = New RectangleF(r.Left, r.Top + sz.Height + 2, r.Width, r.Height - sz.Height - 2)
                    End Select
                End Using
            Next
            ' Legend on the right: a colour box and the name of each series.
            If Legends.Count > 0 AndAlso Series.Count > 0 Then
                Dim lw = Series.Max(Function(s) g.MeasureString(s.Name, Font).Width) + 24, y = r.Top + 10
                For Each s In Series
                    Using b As New SolidBrush(SeriesColor(s)) : g.FillRectangle(b, r.Right - lw, y + 2, 12, 10) : End Using
                    g.DrawString(s.Name, Font, Brushes.Black, r.Right - lw + 16, y)
                    y += Font.Height + 4
                Next
                r.Width -= lw + 6
            End If
            If ChartAreas.Count = 0 Then Exit Sub
            ' Only the first chart area is drawn and any further ones are ignored, unlike the
            ' library, which lays out each area.
            Dim area = ChartAreas(0), depth = If(area.Area3DStyle.Enable3D, 8.0F, 0.0F)
            Dim n = If(Series.Count = 0, 0, Series.Max(Function(s) s.Points.Values.Count))
            Dim all = Series.SelectMany(Function(s) s.Points.Values).ToList
            Dim lo = Math.Min(0, If(all.Count = 0, 0, all.Min)), hi = Math.Max(0, If(all.Count = 0, 1, all.Max))
            If hi = lo Then hi = lo + 1
            Dim stp = NiceStep(hi - lo)
            lo = Math.Floor(lo / stp) * stp : hi = Math.Ceiling(hi / stp) * stp
            Dim yw = Math.Max(g.MeasureString(lo.ToString("N0"), Font).Width, g.MeasureString(hi.ToString("N0"), Font).Width) + 6
            Dim p = New RectangleF(r.Left + yw, r.Top + 4 + depth, r.Width - yw - depth - 4, r.Height - Font.Height - 10 - depth)
            If p.Width < 10 OrElse p.Height < 10 Then Exit Sub
            Using b As New SolidBrush(area.BackColor) : g.FillRectangle(b, p) : End Using
            Dim ToY = Function(v As Double) CSng(p.Bottom - (v - lo) / (hi - lo) * p.Height)
            ' Only the Y axis's major grid is drawn, dotted for Dot and solid for any other style;
            ' no X-axis grid lines are drawn, unlike the library's default.
            Using gp As New Pen(Color.Gray) With {.DashStyle = If(area.AxisY.MajorGrid.LineDashStyle = ChartDashStyle.Dot, DashStyle.Dot, DashStyle.Solid)}
                For v = lo To hi + stp / 2 Step stp
                    g.DrawLine(gp, p.Left, ToY(v), p.Right, ToY(v))
                    Dim lbl = v.ToString("N0")
                    g.DrawString(lbl, Font, Brushes.Black, p.Left - g.MeasureString(lbl, Font).Width - 2, ToY(v) - Font.Height / 2)
                Next
            End Using
            g.DrawRectangle(Pens.Black, p.Left, p.Top, p.Width, p.Height)
            If n = 0 Then Exit Sub
            Dim slot = p.Width / n, cols = Series.Where(Function(s) s.ChartType = SeriesChartType.Column).ToList
            Dim bw = slot * 0.8F / Math.Max(1, cols.Count)
            ' X labels: the label of the first series that has a point in the slot.
            For i = 0 To n - 1
                Dim ix = i, lbl = Series.First(Function(s) s.Points.Labels.Count > ix).Points.Labels(i)
                Dim sz = g.MeasureString(lbl, Font)
                If sz.Width < slot OrElse i Mod Math.Max(1, CInt(Math.Ceiling(sz.Width / slot))) = 0 Then g.DrawString(lbl, Font, Brushes.Black, p.Left + slot * (i + 0.5F) - sz.Width / 2, p.Bottom + 3)
            Next
            For Each s In Series
                Dim c = SeriesColor(s), pts = s.Points.Values, k = cols.IndexOf(s)
                If s.ChartType = SeriesChartType.Column Then
                    For i = 0 To pts.Count - 1
                        Dim x = p.Left + slot * (i + 0.1F) + bw * k, y0 = ToY(0), y1 = ToY(pts(i))
                        Dim bar = New RectangleF(x, Math.Min(y0, y1), bw - 1, Math.Max(1, Math.Abs(y1 - y0)))
                        If depth > 0 Then
                            Using side As New SolidBrush(ControlPaint.Dark(c))
                                g.FillPolygon(side, {New PointF(bar.Right, bar.Top), New PointF(bar.Right + depth, bar.Top - depth), New PointF(bar.Right + depth, bar.Bottom - depth), New PointF(bar.Right, bar.Bottom)})
                                g.FillPolygon(side, {New PointF(bar.Left, bar.Top), New PointF(bar.Left + depth, bar.Top - depth), New PointF(bar.Right + depth, bar.Top - depth), New PointF(bar.Right, bar.Top)})
                            End Using
                        End If
                        Dim c2 = If(s.BackGradientStyle = GradientStyle.TopBottom AndAlso Not s.BackSecondaryColor.IsEmpty, s.BackSecondaryColor, c)
                        Using b As New LinearGradientBrush(New RectangleF(bar.X, bar.Y - 1, bar.Width, bar.Height + 2), c, c2, LinearGradientMode.Vertical)
                            g.FillRectangle(b, bar)
                        End Using
                        If s.IsValueShownAsLabel Then DrawValue(g, s, pts(i), x + (bw + depth) / 2, Math.Min(y0, y1) - depth)
                    Next
                Else
                    Dim line = pts.Select(Function(v, i) New PointF(p.Left + slot * (i + 0.5F) + depth / 2, ToY(v) - depth / 2)).ToArray
                    Using pen As New Pen(c, 3)
                        If line.Length > 1 Then g.DrawLines(pen, line)
                    End Using
                    For i = 0 To line.Length - 1
                        Using b As New SolidBrush(c) : g.FillEllipse(b, line(i).X - 3, line(i).Y - 3, 6, 6) : End Using
                        If s.IsValueShownAsLabel Then DrawValue(g, s, pts(i), line(i).X, line(i).Y - 4)
                    Next
                End If
            Next
        End Sub

        ''' <summary>Writes a point's value above (x, top), turned by the series' LabelAngle.</summary>
        Private Sub DrawValue(g As Graphics, s As Series, v As Double, x As Single, top As Single)
            Dim txt = v.ToString("0.##"), sz = g.MeasureString(txt, Font), st = g.Save()
            g.TranslateTransform(x, top)
            g.RotateTransform(-s.LabelAngle)
            g.DrawString(txt, Font, Brushes.Black, If(s.LabelAngle = 0, -sz.Width / 2, 2), -sz.Height / 2 - If(s.LabelAngle = 0, sz.Height / 2, 0))
            g.Restore(st)
        End Sub
    End Class
End Namespace
