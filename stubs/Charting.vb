' Stand-in for System.Windows.Forms.DataVisualization.Charting (System.Windows.Forms.DataVisualization.dll),
' whose Mono build is not implemented. A small GDI+ chart with only the members Simusat's designers
' and code use: one chart area with X, Y and secondary Y axes, Line and Spline series drawn as
' polylines, titles on top and a legend on the right. SaveImage draws the same picture to a file.

Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Globalization

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Line = 3
        Spline = 4
    End Enum

    Public Enum AxisType
        Primary = 0
        Secondary = 1
    End Enum

    Public Enum ChartDashStyle
        NotSet = 0
        Solid = 5
    End Enum

    Public Enum ChartColorPalette
        None = 0
    End Enum

    Public Enum IntervalAutoMode
        VariableCount = 1
    End Enum

    Public Enum ChartImageFormat
        Bmp = 2
    End Enum

    ''' <summary>Fonts used when the caller sets none.</summary>
    Friend NotInheritable Class ChartDefaults
        Private Sub New()
        End Sub
        Friend Shared ReadOnly Font As New Font(FontFamily.GenericSansSerif, 8.0F)
    End Class

    ''' <summary>Base of the chart parts that are found by name (areas, series, legends, titles).</summary>
    Public MustInherit Class ChartNamedElement

        Public Property Name As String = ""

        ''' <summary>The chart holding this element, once it is added to one of its collections.</summary>
        Friend Property Chart As Chart

        Friend Sub Invalidate()
            If Chart IsNot Nothing Then Chart.InvalidateChart()
        End Sub

    End Class

    ''' <summary>A list of chart elements, indexed by position or by name.</summary>
    Public Class ChartNamedElementCollection(Of T As ChartNamedElement)
        Inherits Collection(Of T)

        Private ReadOnly m_chart As Chart

        Friend Sub New(chart As Chart)
            m_chart = chart
        End Sub

        ''' <summary>The first element called <paramref name="name"/>, or Nothing.</summary>
        Default Public Overloads ReadOnly Property Item(name As String) As T
            Get
                For Each element As T In Me
                    If element.Name = name Then Return element
                Next
                ' A name that is not found gives Nothing in this stub, whereas the library's
                ' indexer throws an ArgumentException.
                Return Nothing
            End Get
        End Property

        ''' <summary>
        ''' Names are not checked here, so a name already in the collection is added again; the
        ''' library throws an ArgumentException for a duplicate name.
        ''' </summary>
        Protected Overrides Sub InsertItem(index As Integer, item As T)
            item.Chart = m_chart
            MyBase.InsertItem(index, item)
            m_chart.InvalidateChart()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            m_chart.InvalidateChart()
        End Sub

    End Class

    Public Class ChartAreaCollection
        Inherits ChartNamedElementCollection(Of ChartArea)
        Friend Sub New(chart As Chart)
            MyBase.New(chart)
        End Sub
    End Class

    Public Class LegendCollection
        Inherits ChartNamedElementCollection(Of Legend)
        Friend Sub New(chart As Chart)
            MyBase.New(chart)
        End Sub
    End Class

    Public Class TitleCollection
        Inherits ChartNamedElementCollection(Of Title)
        Friend Sub New(chart As Chart)
            MyBase.New(chart)
        End Sub
    End Class

    Public Class SeriesCollection
        Inherits ChartNamedElementCollection(Of Series)

        Friend Sub New(chart As Chart)
            MyBase.New(chart)
        End Sub

        ''' <summary>Adds and returns a new series called <paramref name="name"/>.</summary>
        Public Overloads Function Add(name As String) As Series
            Dim s As New Series()
            s.Name = name
            Add(s)
            Return s
        End Function

    End Class

    Public Class ChartArea
        Inherits ChartNamedElement

        Public Property BackColor As Color = Color.Empty
        Public ReadOnly Property AxisX As New Axis()
        Public ReadOnly Property AxisY As New Axis()
        Public ReadOnly Property AxisY2 As New Axis()

    End Class

    ''' <summary>An axis. Minimum and Maximum are NaN (automatic) until set; Interval 0 is automatic.</summary>
    Public Class Axis

        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
        Public Property Interval As Double = 0
        Public Property Title As String = ""
        ''' <summary>
        ''' Stored but never read: ComputeRange always aims at about five intervals, whereas the
        ''' library's VariableCount lets the number of intervals follow the axis size.
        ''' </summary>
        Public Property IntervalAutoMode As IntervalAutoMode
        Public Property IsStartedFromZero As Boolean = True
        ''' <summary>
        ''' Stored but never read: overlapping X labels are only skipped, whereas the library's
        ''' label auto-fit changes the labels' font size or angle to fit them.
        ''' </summary>
        Public Property IsLabelAutoFit As Boolean = True
        Public ReadOnly Property LabelStyle As New LabelStyle()
        Public ReadOnly Property MinorGrid As New Grid()
        Public ReadOnly Property CustomLabels As New CustomLabelsCollection()

    End Class

    Public Class LabelStyle
        Public Property Font As Font = ChartDefaults.Font
        ''' <summary>A .NET numeric format string for the labels; empty for automatic.</summary>
        Public Property Format As String = ""
    End Class

    Public Class Grid
        Public Property LineColor As Color = Color.Black
    End Class

    ''' <summary>Axis label shown at the middle of [FromPosition, ToPosition] in place of the numbers.</summary>
    Public Class CustomLabel
        Public Property FromPosition As Double
        Public Property ToPosition As Double
        Public Property Text As String = ""
    End Class

    Public Class CustomLabelsCollection
        Inherits Collection(Of CustomLabel)

        Public Overloads Function Add(fromPosition As Double, toPosition As Double, text As String) As CustomLabel
            Dim label As New CustomLabel()
            label.FromPosition = fromPosition
            label.ToPosition = toPosition
            label.Text = text
            Add(label)
            Return label
        End Function

    End Class

    Public Class Legend
        Inherits ChartNamedElement

        Public Property BackColor As Color = Color.Empty
        Public Property Font As Font = ChartDefaults.Font
        Public Property IsTextAutoFit As Boolean = True

    End Class

    Public Class Title
        Inherits ChartNamedElement

        Private m_text As String = ""

        Public Property Text As String
            Get
                Return m_text
            End Get
            Set(value As String)
                m_text = If(value, "")
                Invalidate()
            End Set
        End Property

        Public Property Font As Font = ChartDefaults.Font

    End Class

    ''' <summary>A data series. Color.Empty takes the chart palette colour for the series' position.</summary>
    Public Class Series
        Inherits ChartNamedElement

        Public Sub New()
            Points = New DataPointCollection(Me)
        End Sub

        Public Property ChartArea As String = ""
        Public Property Legend As String = ""
        Public Property Font As Font = ChartDefaults.Font
        Public Property ChartType As SeriesChartType = SeriesChartType.Line
        Public Property Color As Color = Color.Empty
        Public Property BorderWidth As Integer = 1
        Public Property BorderColor As Color = Color.Empty
        Public Property ShadowOffset As Integer = 0
        Public Property YAxisType As AxisType = AxisType.Primary
        Public ReadOnly Property Points As DataPointCollection

    End Class

    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double() = New Double() {0}
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        Private ReadOnly m_series As Series

        Friend Sub New(series As Series)
            m_series = series
        End Sub

        ''' <summary>
        ''' Replaces the points: the n-th X value is paired with the n-th value of each Y list.
        ''' Items are numbers (boxed Single, Double, Integer...) or numeric text; Nothing gives NaN.
        ''' </summary>
        Public Sub DataBindXY(xValue As IEnumerable, ParamArray yValues As IEnumerable())
            Dim xs As List(Of Double) = ToDoubles(xValue)
            Dim ys As New List(Of List(Of Double))
            For Each list As IEnumerable In yValues
                ys.Add(ToDoubles(list))
            Next

            Clear()
            For i As Integer = 0 To xs.Count - 1
                Dim p As New DataPoint()
                p.XValue = xs(i)
                Dim yv(ys.Count - 1) As Double
                For k As Integer = 0 To ys.Count - 1
                    yv(k) = ys(k)(i)
                Next
                p.YValues = yv
                Add(p)
            Next
            m_series.Invalidate()
        End Sub

        Private Shared Function ToDoubles(values As IEnumerable) As List(Of Double)
            Dim result As New List(Of Double)
            For Each v As Object In values
                If v Is Nothing OrElse TypeOf v Is DBNull Then
                    result.Add(Double.NaN)
                Else
                    result.Add(Convert.ToDouble(v, CultureInfo.CurrentCulture))
                End If
            Next
            Return result
        End Function

    End Class

    ''' <summary>The chart control.</summary>
    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        ' Colours for series without a colour when PaletteCustomColors is empty.
        Private Shared ReadOnly s_defaultColors As Color() = {
            Color.RoyalBlue, Color.DarkOrange, Color.ForestGreen, Color.Firebrick, Color.MediumPurple,
            Color.SaddleBrown, Color.DeepPink, Color.DimGray, Color.Olive, Color.DarkCyan}

        Private m_initializing As Boolean

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or
                     ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or
                     ControlStyles.SupportsTransparentBackColor, True)
            BackColor = Color.White
            ChartAreas = New ChartAreaCollection(Me)
            Series = New SeriesCollection(Me)
            Legends = New LegendCollection(Me)
            Titles = New TitleCollection(Me)
        End Sub

        Public ReadOnly Property ChartAreas As ChartAreaCollection
        Public ReadOnly Property Series As SeriesCollection
        Public ReadOnly Property Legends As LegendCollection
        Public ReadOnly Property Titles As TitleCollection

        ''' <summary>
        ''' Stored but never read: a series without a colour takes PaletteCustomColors or the fixed
        ''' list above, whereas the library colours it from the named palette, which there defaults
        ''' to BrightPastel rather than None.
        ''' </summary>
        Public Property Palette As ChartColorPalette
        Public Property PaletteCustomColors As Color() = New Color() {}
        Public Property BorderlineColor As Color = Color.Black
        Public Property BorderlineDashStyle As ChartDashStyle = ChartDashStyle.NotSet
        Public Property BorderlineWidth As Integer = 1

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            m_initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            m_initializing = False
            InvalidateChart()
        End Sub

        Friend Sub InvalidateChart()
            If Not m_initializing Then Invalidate()
        End Sub

        ''' <summary>Draws the chart, at its present size, to an image file in the given format.</summary>
        Public Sub SaveImage(imageFileName As String, format As ChartImageFormat)
            Using bmp As New Bitmap(Math.Max(Width, 1), Math.Max(Height, 1), PixelFormat.Format24bppRgb)
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                    If BackColor.A > 0 Then
                        Using b As New SolidBrush(BackColor)
                            g.FillRectangle(b, 0, 0, bmp.Width, bmp.Height)
                        End Using
                    End If
                    Render(g, New Rectangle(0, 0, bmp.Width, bmp.Height))
                End Using
                ' The format argument is ignored and the file is always written as BMP, whereas
                ' the library writes the image in the format asked for.
                bmp.Save(imageFileName, ImageFormat.Bmp)
            End Using
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Render(e.Graphics, ClientRectangle)
        End Sub

        ''' <summary>The colour of the series at <paramref name="index"/>.</summary>
        Private Function SeriesColor(index As Integer) As Color
            Dim s As Series = Series(index)
            If Not s.Color.IsEmpty Then Return s.Color
            Dim colors As Color() = If(PaletteCustomColors IsNot Nothing AndAlso PaletteCustomColors.Length > 0,
                                       PaletteCustomColors, s_defaultColors)
            Return colors(index Mod colors.Length)
        End Function

        ' ---------------------------------------------------------------- drawing

        ''' <summary>Draws border, titles, legend and the first chart area inside <paramref name="bounds"/>.</summary>
        Private Sub Render(g As Graphics, bounds As Rectangle)
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim area As RectangleF = bounds

            If BorderlineDashStyle <> ChartDashStyle.NotSet AndAlso BorderlineWidth > 0 Then
                Using pen As New Pen(BorderlineColor, BorderlineWidth)
                    pen.Alignment = PenAlignment.Inset
                    g.DrawRectangle(pen, bounds.X, bounds.Y, bounds.Width - 1, bounds.Height - 1)
                End Using
                area.Inflate(-BorderlineWidth, -BorderlineWidth)
            End If
            area.Inflate(-4, -4)

            ' Titles, stacked at the top.
            Using centred As New StringFormat()
                centred.Alignment = StringAlignment.Center
                For Each t As Title In Titles
                    If t.Text.Length = 0 Then Continue For
                    Dim size As SizeF = g.MeasureString(t.Text, t.Font, CInt(Math.Max(area.Width, 1)))
                    g.DrawString(t.Text, t.Font, Brushes.Black, New RectangleF(area.X, area.Y, area.Width, size.Height), centred)
                    area.Y += size.Height + 2
                    area.Height -= size.Height + 2
                Next
            End Using

            ' Legend on the right, one line per series.
            If Legends.Count > 0 AndAlso Series.Count > 0 Then
                ' Only the first legend is drawn, and it lists every series whatever its Legend
                ' name; the library puts each series in the legend its Legend property names.
                Dim legendWidth As Single = DrawLegend(g, Legends(0), area)
                area.Width -= legendWidth + 6
            End If

            ' Only the first chart area is drawn, and every series is plotted in it whatever its
            ' ChartArea name; the library draws each area with the series that name it.
            If ChartAreas.Count > 0 AndAlso area.Width > 20 AndAlso area.Height > 20 Then
                DrawChartArea(g, ChartAreas(0), area)
            End If
        End Sub

        ''' <summary>Draws the legend at the top right of <paramref name="area"/>; returns its width.</summary>
        Private Function DrawLegend(g As Graphics, legend As Legend, area As RectangleF) As Single
            Const swatch As Single = 20
            Dim font As Font = legend.Font
            Dim lineHeight As Single = font.GetHeight(g) + 2
            Dim textWidth As Single = 0
            For Each s As Series In Series
                textWidth = Math.Max(textWidth, g.MeasureString(s.Name, font).Width)
            Next
            Dim width As Single = Math.Min(swatch + textWidth + 12, area.Width / 2)
            Dim height As Single = Math.Min(Series.Count * lineHeight + 6, area.Height)
            Dim box As New RectangleF(area.Right - width, area.Y, width, height)

            If legend.BackColor.A > 0 Then
                Using b As New SolidBrush(legend.BackColor)
                    g.FillRectangle(b, box)
                End Using
            End If
            g.DrawRectangle(Pens.Gray, box.X, box.Y, box.Width, box.Height)

            Dim y As Single = box.Y + 3
            For i As Integer = 0 To Series.Count - 1
                If y + lineHeight > box.Bottom + 1 Then Exit For
                Using pen As New Pen(SeriesColor(i), 3)
                    g.DrawLine(pen, box.X + 4, y + lineHeight / 2, box.X + swatch, y + lineHeight / 2)
                End Using
                g.DrawString(Series(i).Name, font, Brushes.Black,
                             New RectangleF(box.X + swatch + 6, y, box.Width - swatch - 8, lineHeight))
                y += lineHeight
            Next
            Return width
        End Function

        ''' <summary>An axis range with its label interval.</summary>
        Private Structure AxisRange
            Public Min As Double
            Public Max As Double
            Public StepSize As Double

            Public ReadOnly Property Ticks As List(Of Double)
                Get
                    Dim list As New List(Of Double)
                    Dim n As Integer = CInt(Math.Floor((Max - Min) / StepSize + 0.000001))
                    For k As Integer = 0 To n
                        list.Add(Min + k * StepSize)
                    Next
                    Return list
                End Get
            End Property
        End Structure

        Private Sub DrawChartArea(g As Graphics, ca As ChartArea, area As RectangleF)
            ' Data ranges: X from all series, Y from the primary series, Y2 from the secondary ones.
            Dim xs As New List(Of Double), ys As New List(Of Double), y2s As New List(Of Double)
            Dim hasY2 As Boolean = False
            For Each s As Series In Series
                If s.YAxisType = AxisType.Secondary Then hasY2 = True
                For Each p As DataPoint In s.Points
                    xs.Add(p.XValue)
                    If s.YAxisType = AxisType.Secondary Then y2s.Add(p.YValues(0)) Else ys.Add(p.YValues(0))
                Next
            Next
            For Each label As CustomLabel In ca.AxisX.CustomLabels
                xs.Add(label.FromPosition)
                xs.Add(label.ToPosition)
            Next
            Dim xr As AxisRange = ComputeRange(ca.AxisX, xs)
            Dim yr As AxisRange = ComputeRange(ca.AxisY, ys)
            Dim y2r As AxisRange = ComputeRange(ca.AxisY2, y2s)

            ' Room for labels and axis titles.
            Dim axisFont As Font = ChartDefaults.Font
            Dim axisTitleHeight As Single = axisFont.GetHeight(g) + 4
            Dim yLabelWidth As Single = MaxLabelWidth(g, ca.AxisY, yr)
            Dim y2LabelWidth As Single = If(hasY2, MaxLabelWidth(g, ca.AxisY2, y2r), 0)
            Dim xLabelHeight As Single = ca.AxisX.LabelStyle.Font.GetHeight(g)

            Dim left As Single = area.X + yLabelWidth + 6 + If(ca.AxisY.Title.Length > 0, axisTitleHeight, 0)
            Dim right As Single = area.Right - If(hasY2, y2LabelWidth + 6 + If(ca.AxisY2.Title.Length > 0, axisTitleHeight, 0), 10)
            Dim top As Single = area.Y + ca.AxisY.LabelStyle.Font.GetHeight(g) / 2 + 2
            Dim bottom As Single = area.Bottom - xLabelHeight - 6 - If(ca.AxisX.Title.Length > 0, axisTitleHeight, 0)
            If right - left < 10 OrElse bottom - top < 10 Then Return
            Dim plot As New RectangleF(left, top, right - left, bottom - top)

            If ca.BackColor.A > 0 Then
                Using b As New SolidBrush(ca.BackColor)
                    g.FillRectangle(b, plot)
                End Using
            End If

            Using rightAligned As New StringFormat(), centred As New StringFormat(), gridPen As New Pen(Color.LightGray)
                rightAligned.Alignment = StringAlignment.Far
                rightAligned.LineAlignment = StringAlignment.Center
                centred.Alignment = StringAlignment.Center

                ' Y grid and labels.
                Dim yFont As Font = ca.AxisY.LabelStyle.Font
                For Each t As Double In yr.Ticks
                    Dim py As Single = MapY(t, yr, plot)
                    g.DrawLine(gridPen, plot.Left, py, plot.Right, py)
                    g.DrawString(FormatLabel(t, yr, ca.AxisY), yFont, Brushes.Black, New RectangleF(area.X, py - yFont.GetHeight(g), plot.Left - 4 - area.X, 2 * yFont.GetHeight(g)), rightAligned)
                Next

                ' Y2 labels.
                If hasY2 Then
                    Dim y2Font As Font = ca.AxisY2.LabelStyle.Font
                    Using leftAligned As New StringFormat()
                        leftAligned.LineAlignment = StringAlignment.Center
                        For Each t As Double In y2r.Ticks
                            Dim py As Single = MapY(t, y2r, plot)
                            g.DrawLine(Pens.Black, plot.Right, py, plot.Right + 3, py)
                            g.DrawString(FormatLabel(t, y2r, ca.AxisY2), y2Font, Brushes.Black, New RectangleF(plot.Right + 4, py - y2Font.GetHeight(g), y2LabelWidth + 2, 2 * y2Font.GetHeight(g)), leftAligned)
                        Next
                    End Using
                End If

                ' X grid and labels (custom labels replace the numbers); labels that would overlap are skipped.
                Dim xFont As Font = ca.AxisX.LabelStyle.Font
                Dim xTicks As List(Of Double) = xr.Ticks
                For Each t As Double In xTicks
                    Dim px As Single = MapX(t, xr, plot)
                    g.DrawLine(gridPen, px, plot.Top, px, plot.Bottom)
                Next
                If ca.AxisX.CustomLabels.Count > 0 Then
                    For Each label As CustomLabel In ca.AxisX.CustomLabels
                        Dim px As Single = MapX((label.FromPosition + label.ToPosition) / 2, xr, plot)
                        g.DrawString(label.Text, xFont, Brushes.Black, px, plot.Bottom + 3, centred)
                    Next
                Else
                    Dim widest As Single = 1
                    For Each t As Double In xTicks
                        widest = Math.Max(widest, g.MeasureString(FormatLabel(t, xr, ca.AxisX), xFont).Width)
                    Next
                    Dim spacing As Single = plot.Width / Math.Max(xTicks.Count - 1, 1)
                    Dim every As Integer = Math.Max(1, CInt(Math.Ceiling((widest + 4) / spacing)))
                    For k As Integer = 0 To xTicks.Count - 1 Step every
                        g.DrawString(FormatLabel(xTicks(k), xr, ca.AxisX), xFont, Brushes.Black, MapX(xTicks(k), xr, plot), plot.Bottom + 3, centred)
                    Next
                End If

                ' Axis lines.
                g.DrawLine(Pens.Black, plot.Left, plot.Top, plot.Left, plot.Bottom)
                g.DrawLine(Pens.Black, plot.Left, plot.Bottom, plot.Right, plot.Bottom)
                If hasY2 Then g.DrawLine(Pens.Black, plot.Right, plot.Top, plot.Right, plot.Bottom)

                ' Axis titles.
                If ca.AxisX.Title.Length > 0 Then
                    g.DrawString(ca.AxisX.Title, axisFont, Brushes.Black, plot.Left + plot.Width / 2, plot.Bottom + xLabelHeight + 6, centred)
                End If
                If ca.AxisY.Title.Length > 0 Then
                    DrawRotated(g, ca.AxisY.Title, axisFont, area.X, plot.Top + plot.Height / 2, -90, centred)
                End If
                If hasY2 AndAlso ca.AxisY2.Title.Length > 0 Then
                    DrawRotated(g, ca.AxisY2.Title, axisFont, area.Right, plot.Top + plot.Height / 2, 90, centred)
                End If
            End Using

            ' Series, clipped to the plot area.
            Dim oldClip As Region = g.Clip
            g.SetClip(plot)
            For i As Integer = 0 To Series.Count - 1
                Dim s As Series = Series(i)
                Dim r As AxisRange = If(s.YAxisType = AxisType.Secondary, y2r, yr)
                Using pen As New Pen(SeriesColor(i), Math.Max(s.BorderWidth, 1)),
                      shadow As New Pen(Color.FromArgb(70, Color.Black), Math.Max(s.BorderWidth, 1))
                    pen.LineJoin = LineJoin.Round
                    For Each part As PointF() In Segments(s, xr, r, plot)
                        If s.ShadowOffset > 0 Then
                            Dim state As GraphicsState = g.Save()
                            g.TranslateTransform(s.ShadowOffset, s.ShadowOffset)
                            DrawSegment(g, shadow, part, s.ChartType)
                            g.Restore(state)
                        End If
                        DrawSegment(g, pen, part, s.ChartType)
                    Next
                End Using
            Next
            g.Clip = oldClip
        End Sub

        ''' <summary>The series' points in pixels, split where a value is not a number.</summary>
        Private Shared Function Segments(s As Series, xr As AxisRange, yr As AxisRange, plot As RectangleF) As List(Of PointF())
            Dim result As New List(Of PointF())
            Dim current As New List(Of PointF)
            For Each p As DataPoint In s.Points
                Dim x As Double = p.XValue, y As Double = p.YValues(0)
                If Double.IsNaN(x) OrElse Double.IsInfinity(x) OrElse Double.IsNaN(y) OrElse Double.IsInfinity(y) Then
                    If current.Count > 0 Then result.Add(current.ToArray())
                    current.Clear()
                Else
                    current.Add(New PointF(MapX(x, xr, plot), MapY(y, yr, plot)))
                End If
            Next
            If current.Count > 0 Then result.Add(current.ToArray())
            Return result
        End Function

        Private Shared Sub DrawSegment(g As Graphics, pen As Pen, points As PointF(), type As SeriesChartType)
            If points.Length = 1 Then
                Using b As New SolidBrush(pen.Color)
                    g.FillEllipse(b, points(0).X - pen.Width, points(0).Y - pen.Width, 2 * pen.Width, 2 * pen.Width)
                End Using
            ElseIf type = SeriesChartType.Spline AndAlso points.Length > 2 Then
                g.DrawCurve(pen, points, 0.5F)
            Else
                g.DrawLines(pen, points)
            End If
        End Sub

        Private Shared Sub DrawRotated(g As Graphics, text As String, font As Font, x As Single, y As Single, angle As Single, format As StringFormat)
            Dim state As GraphicsState = g.Save()
            g.TranslateTransform(x, y)
            g.RotateTransform(angle)
            ' After the turn, the text's top edge faces the outside of the chart.
            g.DrawString(text, font, Brushes.Black, 0, If(angle < 0, 0, -font.GetHeight(g)), format)
            g.Restore(state)
        End Sub

        ' Pixel positions.
        Private Shared Function MapX(x As Double, r As AxisRange, plot As RectangleF) As Single
            Return CSng(plot.Left + (x - r.Min) / (r.Max - r.Min) * plot.Width)
        End Function

        Private Shared Function MapY(y As Double, r As AxisRange, plot As RectangleF) As Single
            Return CSng(plot.Bottom - (y - r.Min) / (r.Max - r.Min) * plot.Height)
        End Function

        ''' <summary>
        ''' The axis range: Minimum / Maximum when set, else the data range (stretched to zero when
        ''' IsStartedFromZero), rounded out to the label interval.
        ''' </summary>
        Private Shared Function ComputeRange(axis As Axis, values As List(Of Double)) As AxisRange
            Dim lo As Double = Double.PositiveInfinity, hi As Double = Double.NegativeInfinity
            For Each v As Double In values
                If Double.IsNaN(v) OrElse Double.IsInfinity(v) Then Continue For
                lo = Math.Min(lo, v)
                hi = Math.Max(hi, v)
            Next
            If lo > hi Then
                lo = 0
                hi = 1
            End If
            If axis.IsStartedFromZero Then
                If lo > 0 Then lo = 0
                If hi < 0 Then hi = 0
            End If

            Dim fixedMin As Boolean = Not Double.IsNaN(axis.Minimum)
            Dim fixedMax As Boolean = Not Double.IsNaN(axis.Maximum)
            If fixedMin Then lo = axis.Minimum
            If fixedMax Then hi = axis.Maximum
            If hi <= lo Then
                If fixedMin AndAlso Not fixedMax Then
                    hi = lo + 1
                ElseIf fixedMax AndAlso Not fixedMin Then
                    lo = hi - 1
                Else
                    Dim d As Double = If(lo = 0, 1, Math.Abs(lo) * 0.1)
                    lo -= d
                    hi = lo + 2 * d
                End If
            End If

            Dim r As New AxisRange()
            r.StepSize = If(axis.Interval > 0, axis.Interval, NiceStep((hi - lo) / 5))
            ' Too many labels for the range: fall back to an automatic interval.
            If (hi - lo) / r.StepSize > 100 Then r.StepSize = NiceStep((hi - lo) / 5)
            r.Min = If(fixedMin, lo, Math.Floor(lo / r.StepSize) * r.StepSize)
            r.Max = If(fixedMax, hi, Math.Ceiling(hi / r.StepSize) * r.StepSize)
            If r.Max <= r.Min Then r.Max = r.Min + r.StepSize
            Return r
        End Function

        ''' <summary>1, 2 or 5 times a power of ten, at least <paramref name="raw"/>.</summary>
        Private Shared Function NiceStep(raw As Double) As Double
            If Not (raw > 0) OrElse Double.IsInfinity(raw) Then Return 1
            Dim magnitude As Double = Math.Pow(10, Math.Floor(Math.Log10(raw)))
            Dim f As Double = raw / magnitude
            If f <= 1 Then Return magnitude
            If f <= 2 Then Return 2 * magnitude
            If f <= 5 Then Return 5 * magnitude
            Return 10 * magnitude
        End Function

        Private Shared Function FormatLabel(value As Double, r As AxisRange, axis As Axis) As String
            If axis.LabelStyle.Format.Length > 0 Then Return value.ToString(axis.LabelStyle.Format, CultureInfo.CurrentCulture)
            Dim decimals As Integer = Math.Max(0, Math.Min(15, 1 - CInt(Math.Floor(Math.Log10(r.StepSize)))))
            Return Math.Round(value, decimals).ToString("G10", CultureInfo.CurrentCulture)
        End Function

        Private Shared Function MaxLabelWidth(g As Graphics, axis As Axis, r As AxisRange) As Single
            Dim widest As Single = 0
            For Each t As Double In r.Ticks
                widest = Math.Max(widest, g.MeasureString(FormatLabel(t, r, axis), axis.LabelStyle.Font).Width)
            Next
            Return widest
        End Function

    End Class

End Namespace
