<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucScatterChart
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents UltraChart1 As Infragistics.Win.UltraWinChart.UltraChart

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim PaintElement1 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement()
        Me.UltraChart1 = New Infragistics.Win.UltraWinChart.UltraChart()
        CType(Me.UltraChart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraChart1
        '
        Me.UltraChart1.ChartType = CType(21, Infragistics.UltraChart.Shared.Styles.ChartType)
        Me.UltraChart1.Axis.X.Extent = 60
        Me.UltraChart1.Axis.X.Labels.Flip = False
        Me.UltraChart1.Axis.X.Labels.Font = New System.Drawing.Font("Times New Roman", 8.0!)
        Me.UltraChart1.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.UltraChart1.Axis.X.Labels.ItemFormat = Infragistics.UltraChart.Shared.Styles.AxisItemLabelFormat.ItemLabel
        Me.UltraChart1.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.UltraChart1.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.UltraChart1.Axis.X.Labels.OrientationAngle = 0
        Me.UltraChart1.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.UltraChart1.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.UltraChart1.Axis.X.ScrollScale.Height = 10
        Me.UltraChart1.Axis.X.ScrollScale.Visible = False
        Me.UltraChart1.Axis.X.ScrollScale.Width = 20
        Me.UltraChart1.Axis.X.TickmarkInterval = 0
        Me.UltraChart1.Axis.X2.Labels.Flip = False
        Me.UltraChart1.Axis.X2.Labels.ItemFormat = Infragistics.UltraChart.Shared.Styles.AxisItemLabelFormat.ItemLabel
        Me.UltraChart1.Axis.X2.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.UltraChart1.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.UltraChart1.Axis.X2.Labels.OrientationAngle = 0
        Me.UltraChart1.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.UltraChart1.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.UltraChart1.Axis.X2.Labels.Visible = False
        Me.UltraChart1.Axis.X2.ScrollScale.Height = 10
        Me.UltraChart1.Axis.X2.ScrollScale.Visible = False
        Me.UltraChart1.Axis.X2.ScrollScale.Width = 20
        Me.UltraChart1.Axis.X2.TickmarkInterval = 0
        Me.UltraChart1.Axis.Y.Extent = 60
        Me.UltraChart1.Axis.Y.Labels.Flip = False
        Me.UltraChart1.Axis.Y.Labels.Font = New System.Drawing.Font("Times New Roman", 8.0!)
        Me.UltraChart1.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.UltraChart1.Axis.Y.Labels.ItemFormat = Infragistics.UltraChart.Shared.Styles.AxisItemLabelFormat.DataValue
        Me.UltraChart1.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.00>"
        Me.UltraChart1.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.UltraChart1.Axis.Y.Labels.OrientationAngle = 0
        Me.UltraChart1.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.UltraChart1.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.UltraChart1.Axis.Y.ScrollScale.Height = 10
        Me.UltraChart1.Axis.Y.ScrollScale.Visible = False
        Me.UltraChart1.Axis.Y.ScrollScale.Width = 20
        Me.UltraChart1.Axis.Y.TickmarkInterval = 0
        Me.UltraChart1.Axis.Y2.Labels.Flip = False
        Me.UltraChart1.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.UltraChart1.Axis.Y2.Labels.ItemFormat = Infragistics.UltraChart.Shared.Styles.AxisItemLabelFormat.DataValue
        Me.UltraChart1.Axis.Y2.Labels.ItemFormatString = "<DATA_VALUE:00.00>"
        Me.UltraChart1.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.UltraChart1.Axis.Y2.Labels.OrientationAngle = 0
        Me.UltraChart1.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.UltraChart1.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.UltraChart1.Axis.Y2.Labels.Visible = False
        Me.UltraChart1.Axis.Y2.ScrollScale.Height = 10
        Me.UltraChart1.Axis.Y2.ScrollScale.Visible = False
        Me.UltraChart1.Axis.Y2.ScrollScale.Width = 20
        Me.UltraChart1.Axis.Y2.TickmarkInterval = 0
        Me.UltraChart1.Axis.Z.Extent = 60
        Me.UltraChart1.Axis.Z.Labels.Flip = False
        Me.UltraChart1.Axis.Z.Labels.Font = New System.Drawing.Font("Times New Roman", 8.0!)
        Me.UltraChart1.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.UltraChart1.Axis.Z.Labels.ItemFormat = Infragistics.UltraChart.Shared.Styles.AxisItemLabelFormat.None
        Me.UltraChart1.Axis.Z.Labels.ItemFormatString = ""
        Me.UltraChart1.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.UltraChart1.Axis.Z.Labels.OrientationAngle = 0
        Me.UltraChart1.Axis.Z.Labels.SeriesLabels.FormatString = ""
        Me.UltraChart1.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.UltraChart1.Axis.Z.ScrollScale.Height = 10
        Me.UltraChart1.Axis.Z.ScrollScale.Visible = False
        Me.UltraChart1.Axis.Z.ScrollScale.Width = 20
        Me.UltraChart1.Axis.Z.TickmarkInterval = 0
        Me.UltraChart1.Axis.Z2.Labels.Flip = False
        Me.UltraChart1.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.UltraChart1.Axis.Z2.Labels.ItemFormat = Infragistics.UltraChart.Shared.Styles.AxisItemLabelFormat.None
        Me.UltraChart1.Axis.Z2.Labels.ItemFormatString = ""
        Me.UltraChart1.Axis.Z2.Labels.OrientationAngle = 0
        Me.UltraChart1.Axis.Z2.Labels.SeriesLabels.FormatString = ""
        Me.UltraChart1.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.UltraChart1.Axis.Z2.ScrollScale.Height = 10
        Me.UltraChart1.Axis.Z2.ScrollScale.Visible = False
        Me.UltraChart1.Axis.Z2.ScrollScale.Width = 15
        Me.UltraChart1.Axis.Z2.TickmarkInterval = 0
        Me.UltraChart1.Border.Thickness = 2
        Me.UltraChart1.Legend.AlphaLevel = CType(200, Byte)
        Me.UltraChart1.Legend.BorderThickness = 2
        Me.UltraChart1.Legend.Font = New System.Drawing.Font("Times New Roman", 8.0!)
        Me.UltraChart1.Location = New System.Drawing.Point(29, 50)
        Me.UltraChart1.Name = "UltraChart1"
        Me.UltraChart1.Size = New System.Drawing.Size(703, 460)
        Me.UltraChart1.TabIndex = 6
        Me.UltraChart1.TitleBottom.Text = ""
        Me.UltraChart1.TitleLeft.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.UltraChart1.TitleRight.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.UltraChart1.TitleTop.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.UltraChart1.TitleTop.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.UltraChart1.TitleTop.Text = ""
        Me.UltraChart1.Tooltips.AlphaLevel = CType(255, Byte)
        Me.UltraChart1.Tooltips.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.UltraChart1.Tooltips.BorderThickness = 2
        Me.UltraChart1.Tooltips.Font = New System.Drawing.Font("Times New Roman", 8.0!)
        Me.UltraChart1.Tooltips.HighlightFillColor = System.Drawing.Color.Blue
        Me.UltraChart1.Tooltips.HighlightOutlineColor = System.Drawing.Color.Yellow
        Me.UltraChart1.Tooltips.UseControl = False
        Me.UltraChart1.Transform3D.Scale = 0.5!
        Me.UltraChart1.Transform3D.XRotation = 140.0!
        Me.UltraChart1.Transform3D.YRotation = 45.0!
        '
        'ucScatterChart
        '
        Me.Controls.Add(Me.UltraChart1)
        Me.Name = "ucScatterChart"
        Me.Size = New System.Drawing.Size(760, 560)
        CType(Me.UltraChart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
