Imports Ralrivel.Charting

Public Class ucScatterChart
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' InitObject runs after InitializeComponent, so the axes and collection exist before any call
    ''' to PlotData.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        InitObject()
    End Sub

#End Region

#Region " MEMBERS "

    ''' <summary>
    ''' These column indexes must match the order of the columns added in PopulateChart and the row
    ''' indexes in AddPlotSeries. Those are Series, XAxis and YAxis.
    ''' </summary>
    Private Const GroupByColumnValue As Integer = 0
    Private Const XaxisColumnValue As Integer = 1
    Private Const YaxisColumnValue As Integer = 2

    Private mXAxis As ChartAxis
    Private mYAxis As ChartAxis
    Private mMinPercentile As Double
    Private mMaxPercentile As Double

    Private mSeriesCollection As PlotSeriesCollection
    ''' <summary>
    ''' These arrays are replaced by the ReDim in SetupChart, so the initial size is never used for
    ''' plotting.
    ''' </summary>
    Private mSeriesCurveEndValues(1) As Double
    Private mSeriesCurveLabels(1) As String
    Private mIntegerAxisLabels As Boolean = False

#End Region

#Region " PROPERTIES "

    ''' <summary>
    ''' SetupChart compares this value with 2.3 to decide whether the outer curves are hidden. Set
    ''' it before PlotData. The adornment layers also receive it.
    ''' </summary>
    Public Property MinPercentile() As Double
        Get
            Return mMinPercentile
        End Get
        Set(ByVal Value As Double)
            mMinPercentile = Value
        End Set
    End Property

    Public Property MaxPercentile() As Double
        Get
            Return mMaxPercentile
        End Get
        Set(ByVal Value As Double)
            mMaxPercentile = Value
        End Set
    End Property

    Public ReadOnly Property SeriesCollection() As PlotSeriesCollection
        Get
            Return mSeriesCollection
        End Get
    End Property

    ''' <summary>
    ''' This returns the control's own ChartAxis object. Changes made to it are applied at the next
    ''' PlotData.
    ''' </summary>
    Public ReadOnly Property XAxis() As ChartAxis
        Get
            Return mXAxis
        End Get
    End Property

    Public ReadOnly Property YAxis() As ChartAxis
        Get
            Return mYAxis
        End Get
    End Property

    ''' <summary>
    ''' This is only read in SetupChart, so a change takes effect at the next PlotData.
    ''' </summary>
    Public Property IntegerAxisLabels() As Boolean
        Get
            Return mIntegerAxisLabels
        End Get
        Set(ByVal Value As Boolean)
            mIntegerAxisLabels = Value
        End Set
    End Property

#End Region

#Region " PUBLIC METHODS "

    '******************************************************************************
    'Procedure: InitObject
    'Purpose:   Initializes the axes and the series collection
    '******************************************************************************
    Private Sub InitObject()
        ' The defaults give both axes a 0 to 50 range. Y is labelled every 5 units and X every 2.
        mXAxis = New ChartAxis
        mYAxis = New ChartAxis
        mSeriesCollection = New PlotSeriesCollection
        With YAxis
            .Title = "Y Axis"
            .MinDataValue = 0
            .MaxDataValue = 50
            .TickMarkInterval = 1
            .LabelInterval = 5
            .LabelOrientation = ChartAxis.LabelOrientationTypeEnum.Horizontal
        End With

        With XAxis
            .Title = "X Axis"
            .MinDataValue = 0
            .MaxDataValue = 50
            .TickMarkInterval = 1
            .LabelInterval = 2
            .LabelOrientation = ChartAxis.LabelOrientationTypeEnum.Horizontal
        End With
    End Sub

    '******************************************************************************
    'Procedure: Reset
    'Purpose:   Resets the chart
    '******************************************************************************
    Public Sub Reset()

        ' Reset the chart to its default state
        With UltraChart1
            .ResetScatterChart()
            .ResetAxis()
            .ResetColorModel()        ' Reset the colors
            .ResetData()
            ' LabelHash stays Nothing until SetupChart has run once.
            If Not .LabelHash Is Nothing Then
                .LabelHash.Clear()
            End If
        End With

        ' Only the data is cleared. The axes, the percentiles and IntegerAxisLabels keep their
        ' values.
        mSeriesCollection = New PlotSeriesCollection
    End Sub

    '******************************************************************************
    'Procedure: PlotData
    'Purpose:   Plots data on chart
    'Params:   	basedata - Base PlotSeries Data
    '            measurements - Test PlotSeries data
    'Notes:
    '******************************************************************************
    Public Sub PlotData(ByVal basedata As PlotSeriesCollection, _
                        ByVal measurements As PlotSeries)

        ' Initialize the plot series collection
        mSeriesCollection = New PlotSeriesCollection

        ' Add series to the collection
        Dim series As PlotSeries
        ' The base series are added first and the measurements last, so the measurements take the
        ' last palette colour and curve-label slot.
        For Each series In basedata
            mSeriesCollection.Add(series)
        Next

        ' Add the measurements to the collection
        mSeriesCollection.Add(measurements)

        ' Setup the chart
        SetupChart()

        ' Populate the chart
        PopulateChart()
    End Sub


    '******************************************************************************
    'Procedure: Print
    'Purpose:   Prints the current view of the chart
    'Params:    printer     - Printer Settings
    '           page        - Page Settings
    '           TitleText   - Title String
    '           FooterText  - Footer String
    '           StringTable - Data table containing the current points
    'Notes:
    '******************************************************************************
    Public Sub Print(ByVal printer As Printing.PrinterSettings, _
                     ByVal page As Printing.PageSettings, _
                     ByVal TitleText As String, _
                     ByVal FooterText As String, _
                     ByVal StringTable As DataTable)

        With UltraChart1
            ' Save the current state of the chart
            Dim saveXExtent As Integer = .Axis.X.Extent
            ' During printing the footer text replaces the X axis title that SetupChart put in
            ' TitleBottom, so it is saved here and restored afterwards.
            Dim saveFooter As String = .TitleBottom.Text

            ' Setup the chart for printing
            .TitleTop.Font = New Drawing.Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)
            .TitleTop.HorizontalAlign = StringAlignment.Center
            .TitleTop.Text = TitleText

            .TitleBottom.Font = New Drawing.Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
            .TitleBottom.HorizontalAlign = StringAlignment.Near
            .TitleBottom.Text = FooterText

            ' Configure the X extent to give room for the string table
            .Axis.X.Extent = StringTable.Rows.Count * 16 + 18 + 60

            ' Create an array to hold our layer indexes so we can turn them on and off
            Dim arrLayers As String() = New String() {"Default", "AdornmentLayer", "My Layer"}

            ' Reference the chart's layers
            Dim hash As Hashtable = .Layer
            Dim layer As AdornmentLayer
            Dim layer1 As AdornmentLayer

            ' Create a new empty layer to clear out the previous grid data
            Dim ds As DataTable = New DataTable
            ' An empty table with ShowDetails off replaces any earlier adornment data.
            layer = New AdornmentLayer(ds)
            layer.ShowDetails = False
            layer.LayerID = "AdornmentLayer"
            ' Hashtable.Add throws on a duplicate key, so any layer with this ID is removed first.
            ' Remove does nothing when the key is absent.
            hash.Remove(layer.LayerID)
            layer.MinPercentile = MinPercentile
            layer.MaxPercentile = MaxPercentile

            ' Display the new layer
            layer.Visible = True

            ' Add the new layer to the chart
            hash.Add(layer.LayerID, layer)

            ' Create a layer for the string table
            layer1 = New AdornmentLayer(StringTable)
            layer1.ShowDetails = True

            layer1.LayerID = "My Layer"
            layer1.MinPercentile = MinPercentile
            layer1.MaxPercentile = MaxPercentile
            hash.Remove(layer1.LayerID)
            layer1.Visible = True
            hash.Add(layer1.LayerID, layer1)
            ' Each name must equal a LayerID in the Layer table. "My Layer" is listed here only,
            ' so the string table shows only while printing.
            .UserLayerIndex = arrLayers
            .InvalidateLayers()

            ' Print the chart        
            .PrintChart(printer, page)

            ' Restore the chart
            .Axis.X.Extent = saveXExtent
            .TitleTop.Text = ""
            .TitleBottom.Text = saveFooter
            .TitleBottom.HorizontalAlign = StringAlignment.Center
            .TitleBottom.Font = New Drawing.Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
            ' This drops the string-table layer so it does not stay on screen. The empty
            ' AdornmentLayer is replaced again by PopulateChart.
            .Layer.Remove("My Layer")
            .InvalidateLayers()
        End With

        ' Re-draw the chart
        PopulateChart()
    End Sub

#End Region

#Region " PRIVATE METHODS "

    '******************************************************************************
    'Procedure: SetupChart
    'Purpose: 	Sets up the chart for plotting data
    'Params:   	
    'Notes:     
    '******************************************************************************

    Private Sub SetupChart()

        ' Initialize the size of the arrays
        Dim seriesColorArray(1) As System.Drawing.Color
        ' ReDim sets the upper bound, so each array gets Count + 1 slots. With 5 series the
        ' indexes run 0 to 5, and slot 5 keeps its default value. Slots for series with no points
        ' also keep their defaults.
        ReDim seriesColorArray(mSeriesCollection.Count)
        ReDim mSeriesCurveEndValues(mSeriesCollection.Count)
        ReDim mSeriesCurveLabels(mSeriesCollection.Count)

        ' Set the colors for each series
        ' since we are using custom palette
        Dim i As Integer
        Dim series As PlotSeries
        For i = 0 To mSeriesCollection.Count - 1

            ' Get the next data series
            series = mSeriesCollection(i)

            ' Plot the curve if there is data
            If series.Count > 0 Then

                ' If the curve to be hidden is 97.7 percentile then set the last curve
                ' to a transparent color. This prevents the last curve from displaying
                ' but the curve will still be available in the legend. We need to do this
                ' for 97.7 percentile is the max range is limited to 98th.
                ' Otherwise if the percentiles are changed, leave the curve label
                ' blank so that the last curve does not appear in the legend
                If (series.CurveLabel = "2.3rd" Or series.CurveLabel = "97.7th") _
                    And MinPercentile <> 2.3 Then
                    ' This hides the 2.3rd and 97.7th curves whenever MinPercentile is anything
                    ' but 2.3. The curve is drawn transparent, its label is blank, and every point
                    ' is moved to (0,0). The label match is exact, so any other spelling of the
                    ' label is drawn normally.
                    seriesColorArray(i) = Drawing.Color.Transparent
                    mSeriesCurveLabels(i) = ""

                    ' Remove all data for all percentiles
                    Dim pp As PlotPoint
                    For Each pp In series
                        pp.CoordinateX = 0
                        pp.CoordinateY = 0
                    Next

                Else
                    seriesColorArray(i) = series.Color
                    mSeriesCurveLabels(i) = series.CurveLabel
                End If

                ' Set the series end values from series curve labels
                If (series.CurveLabel = "95th" Or series.CurveLabel = "     95th") AndAlso _
                    series.Item(series.Count - 1).CoordinateY > YAxis.MaxDataValue Then
                    ' This keeps the 95th label inside the axis range when the curve runs past the
                    ' top. With MaxDataValue 50 and a last Y of 53, the label sits at 49.75. Both
                    ' the plain and the space-padded spelling of the label are matched.
                    mSeriesCurveEndValues(i) = YAxis.MaxDataValue - 0.25
                Else
                    ' The label height is the Y value of the last point in the order the series
                    ' holds them. It is read before the series is zeroed or after, depending on
                    ' the branch above, so a hidden curve ends at 0.
                    mSeriesCurveEndValues(i) = series.Item(series.Count - 1).CoordinateY
                End If
            End If

        Next

        ' Create a Hashtable for adding axis item formats. This allows us to
        ' use the ItemFormat property using a custom format.
        Dim Rules As New Hashtable
        ' CInt rounds to the nearest integer, with ties to even, so a fractional data range is
        ' rounded before the renderer gets it.
        Rules.Add("X_AXIS_RENDERER", New EveryNthLabel(CInt(XAxis.DataRange), XAxis.LabelInterval, mIntegerAxisLabels))
        Rules.Add("Y_AXIS_RENDERER", New EveryNthLabel(CInt(YAxis.DataRange), YAxis.LabelInterval, mIntegerAxisLabels))
        ' The Y limits are rounded by CInt, but the end values and labels are passed as the arrays
        ' built above, indexed by series position.
        Rules.Add("CURVE_LABEL", New SeriesCurveLabel(CInt(YAxis.MinDataValue), CInt(YAxis.MaxDataValue), _
                    mSeriesCurveEndValues, mSeriesCurveLabels))
        ' These keys must match the tokens in the ItemFormatString values set below:
        ' "<X_AXIS_RENDERER>", "<Y_AXIS_RENDERER>" and "<CURVE_LABEL>". Renaming one side alone
        ' breaks those labels.
        UltraChart1.LabelHash = Rules

        ' Configure the ultra chart
        With UltraChart1

            ' Select the scatter graph style
            .ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.ScatterChart

            .EmptyChartText = "Loading data..."

            ' Null type - ignore
            .ScatterChart.NullHandling = Infragistics.UltraChart.Shared.Styles.NullHandling.DontPlot

            ' X & Y Axis Column
            .ScatterChart.ColumnX = XaxisColumnValue
            .ScatterChart.ColumnY = YaxisColumnValue

            ' Connect the points with a line
            .ScatterChart.ConnectWithLines = True

            ' Sets whether or not to group the scatter data by a label column.
            .ScatterChart.UseGroupByColumn = True
            .ScatterChart.GroupByColumn = GroupByColumnValue

            ' Use the CustomPalette property to control the color palette
            .ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomLinear

            'Assign the Custom collection to the chart control.
            .ColorModel.CustomPalette = seriesColorArray

            ' Use 255 since the custom palette only kicks in
            ' when the alpha level is 255
            .ColorModel.AlphaLevel = CType(255, System.Byte)

            ' Assign type of point icon
            .ScatterChart.Icon = Infragistics.UltraChart.Shared.Styles.SymbolIcon.Plus

            ' Identify the character used to represent the point.
            .ScatterChart.Character = "X"c

            ' Set the default font used to encode the points.
            .ScatterChart.CharacterFont = New Drawing.Font("Arial", 1, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Pixel)

            ' set line appearance
            .ScatterChart.LineAppearance.Thickness = 2
            .ScatterChart.LineAppearance.SplineTension = 0.1F
            .ScatterChart.LineAppearance.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid

            ' No Tooltip Display
            .Tooltips.Display = Infragistics.UltraChart.Shared.Styles.TooltipDisplay.Never

            ' Configure the left title contents
            .TitleLeft.Visible = True
            .TitleLeft.Text = YAxis.Title
            .TitleLeft.VerticalAlign = StringAlignment.Center
            .TitleLeft.HorizontalAlign = StringAlignment.Center
            .TitleLeft.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
            .TitleLeft.Font = New Drawing.Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)

            ' Configure the left title margins
            .TitleLeft.Margins.Top = 1
            .TitleLeft.Margins.Left = 1
            .TitleLeft.Margins.Right = 1
            .TitleLeft.Margins.Bottom = 1

            ' Configure bottom title contents
            .TitleBottom.Visible = True
            .TitleBottom.Text = XAxis.Title
            .TitleBottom.VerticalAlign = StringAlignment.Center
            .TitleBottom.HorizontalAlign = StringAlignment.Center
            .TitleBottom.Font = New Drawing.Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)

            ' Configure the bottom title margins
            .TitleBottom.Margins.Top = 1
            .TitleBottom.Margins.Left = 1
            .TitleBottom.Margins.Right = 1
            .TitleBottom.Margins.Bottom = 1

            ' Text Labels (Tick) for the axis                                                                     
            .Axis.X.Labels.ItemFormat = Infragistics.UltraChart.Shared.Styles.AxisItemLabelFormat.Custom
            .Axis.X.Labels.ItemFormatString = "<X_AXIS_RENDERER>"
            .Axis.X.Labels.Font = New Drawing.Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
            If XAxis.LabelOrientation = ChartAxis.LabelOrientationTypeEnum.Horizontal Then
                .Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
            Else
                .Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
            End If

            ' Set the visible range of the axis. We don't need to scroll in this situation
            .Axis.X.RangeMin = XAxis.MinDataValue
            .Axis.X.RangeMax = XAxis.MaxDataValue
            .Axis.X.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Custom

            ' No X axis tick angle or pixel width's tick of the y axis
            .Axis.X.TickmarkInterval = XAxis.TickMarkInterval
            .Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart

            ' Make the x gridlines the pixel with of the y axis
            .Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid

            ' Axis Extents
            .Axis.X.Extent = 15

            ' Text Labels (Tick) for the y axis
            .Axis.Y.Labels.ItemFormat = Infragistics.UltraChart.Shared.Styles.AxisItemLabelFormat.Custom
            .Axis.Y.Labels.ItemFormatString = "<Y_AXIS_RENDERER>"
            .Axis.Y.Labels.Font = New Drawing.Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
            ' Vertical Y labels face right, while vertical X labels face left.
            If YAxis.LabelOrientation = ChartAxis.LabelOrientationTypeEnum.Horizontal Then .Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal Else .Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalRightFacing

            ' Set the visible range of the axis. We don't need to scroll in this situation
            .Axis.Y.RangeMin = YAxis.MinDataValue
            .Axis.Y.RangeMax = YAxis.MaxDataValue
            .Axis.Y.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Custom

            ' No Y axis tick angle or pixel width's tick of the y axis
            .Axis.Y.TickmarkInterval = YAxis.TickMarkInterval
            .Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart

            ' Make the X gridlines the pixel with of the Y axis
            .Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid

            ' Axis Extents
            .Axis.Y.Extent = 15

            ' Format the axis label values
            .Axis.Y2.Labels.ItemFormat = Infragistics.UltraChart.Shared.Styles.AxisItemLabelFormat.Custom
            .Axis.Y2.Labels.ItemFormatString = "<CURVE_LABEL>"
            .Axis.Y2.Labels.Font = New Drawing.Font("Small Fonts", 6, FontStyle.Regular, GraphicsUnit.Point)
            .Axis.Y2.Labels.FontColor = Drawing.Color.Black
            .Axis.Y2.Labels.Visible = True

            ' Set the visible Range of the axis. We don't need to scroll in this situation
            .Axis.Y2.RangeMin = YAxis.MinDataValue
            .Axis.Y2.RangeMax = YAxis.MaxDataValue
            .Axis.Y2.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Custom

            ' No Y2 axis tick angle or pixel width's tick of the y axis
            .Axis.Y2.TickmarkInterval = 0.1
            .Axis.Y2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart

            ' No Y2 gridlines on the graph but make sure we have  a Y2 axis
            .Axis.Y2.StripLines.Visible = False
            .Axis.Y2.MajorGridLines.Visible = False
            .Axis.Y2.Visible = True
            ' The Y2 axis is kept visible but has no grid or strip lines. It exists only to carry
            ' the curve-end labels.
            .Axis.Y2.Extent = 20

            ' We are using column sets in the data source, 
            .Data.SwapRowsAndColumns = False

        End With

    End Sub

    '******************************************************************************
    'Procedure: PopulateChart
    'Purpose: 	Plots data on chart
    'Params:   	
    'Notes:     
    '******************************************************************************

    Private Sub PopulateChart()
        ' Create a datatable to store the data
        Dim DataTable As New DataTable("Data")

        ' Add columns to the table
        Dim myDataColumn As DataColumn
        ' The column order is fixed. AddPlotSeries writes the values by index, and SetupChart
        ' reads columns 0 to 2 for group, X and Y.
        myDataColumn = New DataColumn("Series", System.Type.GetType("System.Double"))
        DataTable.Columns.Add(myDataColumn)
        myDataColumn = New DataColumn("XAxis", System.Type.GetType("System.Double"))
        DataTable.Columns.Add(myDataColumn)
        myDataColumn = New DataColumn("YAxis", System.Type.GetType("System.Double"))
        DataTable.Columns.Add(myDataColumn)
        myDataColumn = New DataColumn("Percentile", System.Type.GetType("System.Double"))
        DataTable.Columns.Add(myDataColumn)
        myDataColumn = New DataColumn("LabelId", System.Type.GetType("System.Double"))
        DataTable.Columns.Add(myDataColumn)
        myDataColumn = New DataColumn("PointTypeId", System.Type.GetType("System.Double"))
        DataTable.Columns.Add(myDataColumn)
        ' Add the series in the lengend column to the table
        myDataColumn = New DataColumn("SeriesInTheLegend", GetType(System.String))
        DataTable.Columns.Add(myDataColumn)

        ' Add each of the series to the table
        Dim series As PlotSeries
        For Each series In mSeriesCollection
            AddPlotSeries(series, DataTable)
        Next

        ' Bind the data source to the control
        UltraChart1.Data.DataSource = DataTable
        UltraChart1.Data.DataBind()

        ' Create an array to hold our layer indexes so we can turn them on and off
        Dim arrLayers As String() = New String() {"Default", "AdornmentLayer"}
        Dim hash As Hashtable = UltraChart1.Layer
        Dim layer As AdornmentLayer
        Dim ds As DataTable = New DataTable

        ' Create a new empty layer to clear out the previous data
        layer = New AdornmentLayer(ds)
        layer.ShowDetails = False
        layer.LayerID = "AdornmentLayer"
        ' The layer is removed before it is added, because Add throws when the key already exists.
        hash.Remove(layer.LayerID)
        layer.MinPercentile = MinPercentile
        layer.MaxPercentile = MaxPercentile

        ' Display the new layer
        layer.Visible = True

        ' Add the new layer to the chart
        hash.Add(layer.LayerID, layer)

        ' **************************************************************************
        ' *  Place this code here to disable tooltip under the layers
        ' **************************************************************************

        UltraChart1.UserLayerIndex = arrLayers
        UltraChart1.InvalidateLayers()

    End Sub

    '******************************************************************************
    'Procedure: AddPlotSeries
    'Purpose: 	Plot the points for a given series.
    'Params:   	ps - PlotSeries to plot
    '           dt - Datatable to which teh points are added
    'Notes:     
    '******************************************************************************

    Private Sub AddPlotSeries(ByVal ps As PlotSeries, ByVal dt As DataTable)
        ' Add all of the points in the series to the DataTable
        Dim pp As PlotPoint
        For Each pp In ps
            Dim row As DataRow = dt.NewRow
            ' Every point in a series shares its GroupId. Because of GroupByColumn, that shared
            ' value is what joins the points into one line.
            row(0) = ps.GroupId
            row(1) = pp.CoordinateX
            row(2) = pp.CoordinateY
            row(3) = pp.Percentile
            row(4) = pp.LabelId
            row(5) = pp.Type

            row(6) = pp.SeriesLabelForLegend

            dt.Rows.Add(row)
        Next
    End Sub

    '******************************************************************************
    'Procedure: OnResize
    'Purpose: 	Keep top left of ultraChart aligned to the user control top left
    'Params:   	args
    'Notes:     
    '******************************************************************************

    'Align the top left of the ultrachart on the user control.
    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        MyBase.OnResize(e)
        ' The chart fills the whole control, which overrides the designer's location and size.
        UltraChart1.Top = 0
        UltraChart1.Left = 0
        UltraChart1.Height = Me.Height
        UltraChart1.Width = Me.Width
    End Sub

#End Region

End Class
