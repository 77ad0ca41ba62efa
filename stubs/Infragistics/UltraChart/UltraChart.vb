' A small working stand-in for the Infragistics WinForms controls, written for this project.
' Infragistics.Win.UltraWinChart.UltraChart: a panel that draws its data plainly. A scatter
' chart takes the X and Y columns of its DataTable, one series for each value of the group-by
' column, in the palette colours, on axes with the given ranges, tick marks and labels (custom
' labels come from the renderers in LabelHash); titles go round the plot.

Imports Infragistics.UltraChart.Resources
Imports Infragistics.UltraChart.Resources.Appearance
Imports Infragistics.UltraChart.Shared.Styles

Namespace Infragistics.UltraChart.Shared.Styles

    Public Enum ChartType
        ColumnChart = 0
        BarChart = 1
        AreaChart = 2
        LineChart = 3
        PieChart = 5
        ScatterChart = 21
    End Enum

    Public Enum TextOrientation
        Horizontal = 0
        VerticalLeftFacing = 1
        VerticalRightFacing = 2
        Custom = 3
    End Enum

    Public Enum AxisItemLabelFormat
        None = 0
        ItemLabel = 1
        DataValue = 2
        Custom = 3
    End Enum

    Public Enum AxisRangeType
        Automatic = 0
        Custom = 1
    End Enum

    Public Enum AxisTickStyle
        Percentage = 0
        DataInterval = 1
        Smart = 2
    End Enum

    Public Enum LineDrawStyle
        Solid = 0
        Dash = 1
        Dot = 2
        DashDot = 3
    End Enum

    Public Enum NullHandling
        Zero = 0
        DontPlot = 1
        InterpolateSimple = 2
    End Enum

    Public Enum ColorModels
        LinearRange = 0
        CustomLinear = 1
        CustomRandom = 2
        PureRandom = 3
    End Enum

    Public Enum SymbolIcon
        None = 0
        Circle = 1
        Square = 2
        Plus = 3
        Character = 4
    End Enum

    Public Enum TooltipDisplay
        Never = 0
        MouseMove = 1
        MouseClick = 2
    End Enum

End Namespace

Namespace Infragistics.UltraChart.Resources

    ''' <summary>Makes the text of a custom label from its context ("DATA_VALUE" and the like).</summary>
    Public Interface IRenderLabel
        Function ToString(ByVal context As Hashtable) As String
    End Interface

End Namespace

Namespace Infragistics.UltraChart.Resources.Appearance

    Public Class PaintElement
        Public Property Fill() As Color
        Public Property Stroke() As Color
        Public Property StrokeWidth() As Integer = 1
        Public Property ElementType() As Integer
    End Class

    Public Class Margins
        Public Property Top() As Integer
        Public Property Left() As Integer
        Public Property Right() As Integer
        Public Property Bottom() As Integer
    End Class

    Public Class TitleAppearance
        Public Property Text() As String = ""
        Public Property Font() As Font = New Font("Microsoft Sans Serif", 8.0F)
        Public Property FontColor() As Color = Color.Black
        Public Property HorizontalAlign() As StringAlignment = StringAlignment.Near
        Public Property VerticalAlign() As StringAlignment = StringAlignment.Near
        Public Property Orientation() As TextOrientation
        Public Property Visible() As Boolean = True
        Public Property Margins() As New Margins()
        Public Property Extent() As Integer
    End Class

    Public Class SeriesLabelsAppearance
        Public Property FormatString() As String = ""
        Public Property Visible() As Boolean
    End Class

    Public Class AxisLabelAppearance
        Public Property Flip() As Boolean
        Public Property Font() As Font = New Font("Microsoft Sans Serif", 7.0F)
        Public Property FontColor() As Color = Color.Black
        Public Property HorizontalAlign() As StringAlignment
        Public Property VerticalAlign() As StringAlignment
        Public Property ItemFormat() As AxisItemLabelFormat
        Public Property ItemFormatString() As String = ""
        Public Property Orientation() As TextOrientation
        Public Property OrientationAngle() As Integer
        Public Property SeriesLabels() As New SeriesLabelsAppearance()
        Public Property Visible() As Boolean = True
    End Class

    Public Class ScrollScaleAppearance
        Public Property Height() As Integer
        Public Property Width() As Integer
        Public Property Visible() As Boolean
    End Class

    Public Class GridLinesAppearance
        Public Property DrawStyle() As LineDrawStyle
        Public Property Visible() As Boolean = True
        Public Property Color() As Color = Color.Gainsboro
        Public Property Thickness() As Integer = 1
    End Class

    Public Class StripLinesAppearance
        Public Property Visible() As Boolean
        Public Property Interval() As Integer
    End Class

    Public Class AxisItem
        Public Property Extent() As Integer = 40
        Public Property Labels() As New AxisLabelAppearance()
        Public Property ScrollScale() As New ScrollScaleAppearance()
        Public Property TickmarkInterval() As Double
        Public Property TickmarkStyle() As AxisTickStyle
        Public Property RangeMin() As Double
        Public Property RangeMax() As Double
        Public Property RangeType() As AxisRangeType
        Public Property MajorGridLines() As New GridLinesAppearance()
        Public Property MinorGridLines() As New GridLinesAppearance() With {.Visible = False}
        Public Property StripLines() As New StripLinesAppearance()
        Public Property Visible() As Boolean = True
    End Class

    Public Class AxisAppearance
        Public Property X() As New AxisItem()
        Public Property X2() As New AxisItem() With {.Visible = False}
        Public Property Y() As New AxisItem()
        Public Property Y2() As New AxisItem() With {.Visible = False}
        Public Property Z() As New AxisItem() With {.Visible = False}
        Public Property Z2() As New AxisItem() With {.Visible = False}
    End Class

    Public Class LineAppearance
        Public Property Thickness() As Integer = 1
        Public Property SplineTension() As Single
        Public Property DrawStyle() As LineDrawStyle
    End Class

    Public Class ScatterChartAppearance
        Public Property ColumnX() As Integer
        Public Property ColumnY() As Integer = 1
        Public Property NullHandling() As NullHandling
        Public Property ConnectWithLines() As Boolean
        Public Property UseGroupByColumn() As Boolean
        Public Property GroupByColumn() As Integer
        Public Property Icon() As SymbolIcon = SymbolIcon.Circle
        Public Property IconSize() As Integer = 5
        Public Property Character() As Char
        Public Property CharacterFont() As Font
        Public Property LineAppearance() As New LineAppearance()
    End Class

    Public Class ColorAppearance
        Public Property ModelStyle() As ColorModels
        Public Property CustomPalette() As Color()
        Public Property AlphaLevel() As Byte = 255
    End Class

    Public Class LegendAppearance
        Public Property AlphaLevel() As Byte
        Public Property BorderThickness() As Integer
        Public Property Font() As Font
        Public Property Visible() As Boolean
    End Class

    Public Class TooltipsAppearance
        Public Property Display() As TooltipDisplay
        Public Property AlphaLevel() As Byte
        Public Property BackColor() As Color
        Public Property BorderThickness() As Integer
        Public Property Font() As Font
        Public Property HighlightFillColor() As Color
        Public Property HighlightOutlineColor() As Color
        Public Property UseControl() As Boolean
        Public Property Format() As Integer
    End Class

    Public Class BorderAppearance
        Public Property Thickness() As Integer
        Public Property Color() As Color = Color.Black
    End Class

    Public Class Transform3DAppearance
        Public Property Scale() As Single
        Public Property XRotation() As Single
        Public Property YRotation() As Single
        Public Property ZRotation() As Single
    End Class

    Public Class DataAppearance
        Private ReadOnly mChart As Control

        Friend Sub New(ByVal chart As Control)
            mChart = chart
        End Sub

        Public Property DataSource() As Object
        Public Property DataMember() As String
        Public Property SwapRowsAndColumns() As Boolean

        Public Sub DataBind()
            mChart.Invalidate()
        End Sub
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinChart

    Public Class UltraChart
        Inherits Panel
        Implements ISupportInitialize

        Private mTitleTop As TitleAppearance
        Private mTitleBottom As TitleAppearance
        Private mTitleLeft As TitleAppearance
        Private mTitleRight As TitleAppearance

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            BackColor = Color.White
            Data = New DataAppearance(Me)
            ResetAxis()
            ResetScatterChart()
            ResetColorModel()
            Legend = New LegendAppearance()
            Tooltips = New TooltipsAppearance()
            Border = New BorderAppearance()
            Transform3D = New Transform3DAppearance()
            Layer = New Hashtable()
        End Sub

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' Draw never reads ChartType and plots every chart as a scatter of two columns, unlike
        ''' UltraChart, which draws the chart type that is set.
        ''' </summary>
        Public Property ChartType() As ChartType
        Public Property Axis() As AxisAppearance
        Public Property ScatterChart() As ScatterChartAppearance
        Public Property ColorModel() As ColorAppearance
        Public Property Data() As DataAppearance
        ''' <summary>
        ''' Legend and Tooltips settings are stored but never used: this stub draws no legend and
        ''' shows no tooltips, unlike UltraChart when these are turned on.
        ''' </summary>
        Public Property Legend() As LegendAppearance
        Public Property Tooltips() As TooltipsAppearance
        Public Property Border() As BorderAppearance
        Public Property Transform3D() As Transform3DAppearance
        Public Property LabelHash() As Hashtable
        ''' <summary>
        ''' The custom layers in Layer and UserLayerIndex are never called when the chart is drawn,
        ''' unlike UltraChart, which lets the layers named in UserLayerIndex add to the drawing.
        ''' </summary>
        Public Property Layer() As Hashtable
        Public Property UserLayerIndex() As String()
        Public Property EmptyChartText() As String = ""

        Public Property TitleTop() As TitleAppearance
            Get
                If mTitleTop Is Nothing Then mTitleTop = New TitleAppearance()
                Return mTitleTop
            End Get
            Set(ByVal value As TitleAppearance)
                mTitleTop = value
                Invalidate()
            End Set
        End Property

        Public Property TitleBottom() As TitleAppearance
            Get
                If mTitleBottom Is Nothing Then mTitleBottom = New TitleAppearance()
                Return mTitleBottom
            End Get
            Set(ByVal value As TitleAppearance)
                mTitleBottom = value
                Invalidate()
            End Set
        End Property

        Public Property TitleLeft() As TitleAppearance
            Get
                If mTitleLeft Is Nothing Then mTitleLeft = New TitleAppearance()
                Return mTitleLeft
            End Get
            Set(ByVal value As TitleAppearance)
                mTitleLeft = value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' TitleRight is kept but never drawn, unlike UltraChart, which draws a visible right
        ''' title.
        ''' </summary>
        Public Property TitleRight() As TitleAppearance
            Get
                If mTitleRight Is Nothing Then mTitleRight = New TitleAppearance()
                Return mTitleRight
            End Get
            Set(ByVal value As TitleAppearance)
                mTitleRight = value
                Invalidate()
            End Set
        End Property

        Public Sub ResetAxis()
            Axis = New AxisAppearance()
        End Sub

        Public Sub ResetScatterChart()
            ScatterChart = New ScatterChartAppearance()
        End Sub

        Public Sub ResetColorModel()
            ColorModel = New ColorAppearance()
        End Sub

        Public Sub ResetData()
            Data = New DataAppearance(Me)
            Invalidate()
        End Sub

        Public Sub InvalidateLayers()
            Invalidate()
        End Sub

        ''' <summary>Prints the chart as it stands, scaled to the page's margins.</summary>
        Public Sub PrintChart(ByVal printer As Printing.PrinterSettings, ByVal page As Printing.PageSettings)
            Using doc As New Printing.PrintDocument()
                If printer IsNot Nothing Then doc.PrinterSettings = printer
                If page IsNot Nothing Then doc.DefaultPageSettings = page
                AddHandler doc.PrintPage, Sub(s, e)
                                              Draw(e.Graphics, e.MarginBounds)
                                              e.HasMorePages = False
                                          End Sub
                doc.Print()
            End Using
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Draw(e.Graphics, ClientRectangle)
        End Sub

        Private Function Table() As DataTable
            Dim ds As Object = Data.DataSource
            If TypeOf ds Is DataTable Then Return DirectCast(ds, DataTable)
            If TypeOf ds Is DataView Then Return DirectCast(ds, DataView).ToTable()
            If TypeOf ds Is DataSet AndAlso DirectCast(ds, DataSet).Tables.Count > 0 Then Return DirectCast(ds, DataSet).Tables(0)
            Return Nothing
        End Function

        ''' <summary>The label of an axis value: a custom renderer's text, a formatted value, or the value.</summary>
        Private Function LabelFor(ByVal ax As AxisItem, ByVal value As Double) As String
            Dim fmt As String = ax.Labels.ItemFormatString
            If ax.Labels.ItemFormat = AxisItemLabelFormat.Custom AndAlso fmt.StartsWith("<") AndAlso fmt.EndsWith(">") AndAlso LabelHash IsNot Nothing Then
                Dim r As IRenderLabel = TryCast(LabelHash(fmt.Trim("<"c, ">"c)), IRenderLabel)
                If r IsNot Nothing Then
                    Dim context As New Hashtable()
                    context("DATA_VALUE") = value
                    Return r.ToString(context)
                End If
            End If
            If fmt.StartsWith("<DATA_VALUE:") Then Return value.ToString(fmt.Substring(12).TrimEnd(">"c))
            Return value.ToString("0.##")
        End Function

        Private Shared Function Ticks(ByVal min As Double, ByVal max As Double, ByVal interval As Double) As List(Of Double)
            Dim list As New List(Of Double)
            If max <= min Then Return list
            If interval <= 0 Then interval = (max - min) / 10
            Dim n As Integer = CInt(Math.Min(2000, Math.Floor((max - min) / interval + 0.000001)))
            For i As Integer = 0 To n
                list.Add(min + i * interval)
            Next
            Return list
        End Function

        Private Sub Draw(ByVal g As Graphics, ByVal bounds As Rectangle)
            g.FillRectangle(Brushes.White, bounds)
            Dim dt As DataTable = Table()
            Dim sc As ScatterChartAppearance = ScatterChart
            If dt Is Nothing OrElse dt.Rows.Count = 0 OrElse sc.ColumnX >= dt.Columns.Count OrElse sc.ColumnY >= dt.Columns.Count Then
                TextRenderer.DrawText(g, EmptyChartText, Font, bounds, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                Return
            End If

            ' Room for the titles and axis labels round the plot.
            Dim left As Integer = bounds.Left + 50 + If(TitleLeft.Visible AndAlso TitleLeft.Text <> "", TitleLeft.Font.Height + 4, 0)
            Dim top As Integer = bounds.Top + 10 + If(TitleTop.Visible AndAlso TitleTop.Text <> "", TitleTop.Font.Height + 6, 0)
            Dim right As Integer = bounds.Right - If(Axis.Y2.Visible, 50, 15)
            Dim bottom As Integer = bounds.Bottom - 35 - If(TitleBottom.Visible AndAlso TitleBottom.Text <> "", TitleBottom.Font.Height + 4, 0)
            Dim plot As New Rectangle(left, top, Math.Max(10, right - left), Math.Max(10, bottom - top))

            ' Points and ranges.
            Dim series As New Dictionary(Of String, List(Of PointF))
            Dim order As New List(Of String)
            Dim xs As New List(Of Double)
            Dim ys As New List(Of Double)
            For Each row As DataRow In dt.Rows
                If IsDBNull(row(sc.ColumnX)) OrElse IsDBNull(row(sc.ColumnY)) Then Continue For
                Dim x As Double = CDbl(row(sc.ColumnX))
                Dim y As Double = CDbl(row(sc.ColumnY))
                Dim key As String = If(sc.UseGroupByColumn AndAlso sc.GroupByColumn < dt.Columns.Count, Convert.ToString(row(sc.GroupByColumn)), "")
                If Not series.ContainsKey(key) Then
                    series(key) = New List(Of PointF)
                    order.Add(key)
                End If
                series(key).Add(New PointF(CSng(x), CSng(y)))
                xs.Add(x)
                ys.Add(y)
            Next
            If xs.Count = 0 Then Return
            Dim xMin As Double = If(Axis.X.RangeType = AxisRangeType.Custom, Axis.X.RangeMin, xs.Min())
            Dim xMax As Double = If(Axis.X.RangeType = AxisRangeType.Custom, Axis.X.RangeMax, xs.Max())
            Dim yMin As Double = If(Axis.Y.RangeType = AxisRangeType.Custom, Axis.Y.RangeMin, ys.Min())
            Dim yMax As Double = If(Axis.Y.RangeType = AxisRangeType.Custom, Axis.Y.RangeMax, ys.Max())
            If xMax <= xMin Then xMax = xMin + 1
            If yMax <= yMin Then yMax = yMin + 1
            Dim toX As Func(Of Double, Single) = Function(v) CSng(plot.Left + (v - xMin) / (xMax - xMin) * plot.Width)
            Dim toY As Func(Of Double, Single) = Function(v) CSng(plot.Bottom - (v - yMin) / (yMax - yMin) * plot.Height)

            ' Grid lines and labels.
            Dim sf As New StringFormat()
            For Each v As Double In Ticks(xMin, xMax, Axis.X.TickmarkInterval)
                Dim px As Single = toX(v)
                ' The grid lines always use a fixed one-pixel Gainsboro pen, so the Color,
                ' Thickness and DrawStyle of MajorGridLines have no effect, unlike UltraChart,
                ' which uses them; MinorGridLines and StripLines are never drawn.
                If Axis.X.MajorGridLines.Visible Then g.DrawLine(Pens.Gainsboro, px, plot.Top, px, plot.Bottom)
                Dim text As String = LabelFor(Axis.X, v)
                If Axis.X.Labels.Visible AndAlso Not String.IsNullOrEmpty(text) Then
                    Dim size As SizeF = g.MeasureString(text, Axis.X.Labels.Font)
                    g.DrawString(text, Axis.X.Labels.Font, Brushes.Black, px - size.Width / 2, plot.Bottom + 3)
                End If
            Next
            For Each v As Double In Ticks(yMin, yMax, Axis.Y.TickmarkInterval)
                Dim py As Single = toY(v)
                If Axis.Y.MajorGridLines.Visible Then g.DrawLine(Pens.Gainsboro, plot.Left, py, plot.Right, py)
                Dim text As String = LabelFor(Axis.Y, v)
                If Axis.Y.Labels.Visible AndAlso Not String.IsNullOrEmpty(text) Then
                    Dim size As SizeF = g.MeasureString(text, Axis.Y.Labels.Font)
                    g.DrawString(text, Axis.Y.Labels.Font, Brushes.Black, plot.Left - size.Width - 3, py - size.Height / 2)
                End If
            Next
            If Axis.Y2.Visible AndAlso Axis.Y2.Labels.Visible Then
                Dim y2Min As Double = If(Axis.Y2.RangeType = AxisRangeType.Custom, Axis.Y2.RangeMin, yMin)
                Dim y2Max As Double = If(Axis.Y2.RangeType = AxisRangeType.Custom, Axis.Y2.RangeMax, yMax)
                If y2Max > y2Min Then
                    For Each v As Double In Ticks(y2Min, y2Max, Axis.Y2.TickmarkInterval)
                        Dim text As String = LabelFor(Axis.Y2, Math.Round(v, 4))
                        If String.IsNullOrEmpty(text) Then Continue For
                        Dim py As Single = CSng(plot.Bottom - (v - y2Min) / (y2Max - y2Min) * plot.Height)
                        Dim size As SizeF = g.MeasureString(text, Axis.Y2.Labels.Font)
                        g.DrawString(text, Axis.Y2.Labels.Font, Brushes.Black, plot.Right + 3, py - size.Height / 2)
                    Next
                End If
            End If
            g.DrawRectangle(Pens.Black, plot)

            ' Series, each in its palette colour; transparent ones are left out.
            Dim palette As Color() = ColorModel.CustomPalette
            Dim oldClip As Region = g.Clip
            g.SetClip(plot)
            For i As Integer = 0 To order.Count - 1
                ' The colour comes only from CustomPalette, or else from a fixed formula per
                ' series. ColorModel.ModelStyle and AlphaLevel are ignored, unlike UltraChart,
                ' where the model style chooses how colours are made.
                Dim c As Color = If(palette IsNot Nothing AndAlso i < palette.Length, palette(i), Color.FromArgb(((i * 97) Mod 200), ((i * 57) Mod 200), ((i * 151) Mod 200)))
                If c.A = 0 Then Continue For
                Dim pts As PointF() = series(order(i)).Select(Function(p) New PointF(toX(p.X), toY(p.Y))).ToArray()
                ' Each point is always a small plus sign, whatever ScatterChart.Icon, IconSize or
                ' Character say, unlike UltraChart, which draws the symbol that is set.
                Using pen As New Pen(c, Math.Max(1, sc.LineAppearance.Thickness))
                    If sc.ConnectWithLines AndAlso pts.Length > 1 Then
                        g.DrawLines(pen, pts)
                    Else
                        For Each p As PointF In pts
                            g.DrawLine(pen, p.X - 3, p.Y, p.X + 3, p.Y)
                            g.DrawLine(pen, p.X, p.Y - 3, p.X, p.Y + 3)
                        Next
                    End If
                End Using
            Next
            g.Clip = oldClip

            ' Titles.
            sf.Alignment = StringAlignment.Center
            ' The top title is always centred and drawn in black. Its HorizontalAlign and
            ' FontColor are ignored here, unlike UltraChart, which uses them.
            If TitleTop.Visible AndAlso TitleTop.Text <> "" Then
                g.DrawString(TitleTop.Text, TitleTop.Font, Brushes.Black, New RectangleF(bounds.Left, bounds.Top + 4, bounds.Width, TitleTop.Font.Height + 2), sf)
            End If
            If TitleBottom.Visible AndAlso TitleBottom.Text <> "" Then
                Dim sb As New StringFormat() With {.Alignment = TitleBottom.HorizontalAlign}
                g.DrawString(TitleBottom.Text, TitleBottom.Font, Brushes.Black, New RectangleF(plot.Left, bounds.Bottom - TitleBottom.Font.Height - 4, plot.Width, TitleBottom.Font.Height + 2), sb)
            End If
            If TitleLeft.Visible AndAlso TitleLeft.Text <> "" Then
                Dim state As Drawing2D.GraphicsState = g.Save()
                g.TranslateTransform(bounds.Left + 2, plot.Top + plot.Height / 2.0F)
                g.RotateTransform(-90)
                Dim size As SizeF = g.MeasureString(TitleLeft.Text, TitleLeft.Font)
                g.DrawString(TitleLeft.Text, TitleLeft.Font, Brushes.Black, -size.Width / 2, 0)
                g.Restore(state)
            End If
        End Sub
    End Class

End Namespace
