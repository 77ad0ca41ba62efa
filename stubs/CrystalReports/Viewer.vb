' A plain stand-in for the Crystal Reports viewer (CrystalDecisions.Windows.Forms), written for
' this project's runs and tests: a control that shows the text of the report set as its
' ReportSource. The toolbar settings are kept and do nothing.

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits System.Windows.Forms.UserControl

        Private ReadOnly mText As New System.Windows.Forms.TextBox()
        Private mReportSource As Object

        Public Sub New()
            mText.Multiline = True
            mText.ReadOnly = True
            mText.ScrollBars = System.Windows.Forms.ScrollBars.Both
            mText.WordWrap = False
            mText.Font = New System.Drawing.Font("Courier New", 9)
            mText.Dock = System.Windows.Forms.DockStyle.Fill
            Controls.Add(mText)
        End Sub

        ''' <summary>The report shown: a ReportDocument, or anything else as its text.</summary>
        Public Property ReportSource() As Object
            Get
                Return mReportSource
            End Get
            Set(ByVal value As Object)
                mReportSource = value
                Dim report As CrystalReports.Engine.ReportDocument = TryCast(value, CrystalReports.Engine.ReportDocument)
                mText.Text = If(report IsNot Nothing, CrystalReports.Engine.ReportText.Render(report, False), If(value Is Nothing, "", value.ToString()))
            End Set
        End Property

        Public Property ActiveViewIndex() As Integer
        Public Property DisplayGroupTree() As Boolean
        Public Property DisplayBackgroundEdge() As Boolean
        Public Property SelectionFormula() As String
        Public Property ViewTimeSelectionFormula() As String
        Public Property ShowCloseButton() As Boolean
        Public Property ShowPrintButton() As Boolean
        Public Property ShowRefreshButton() As Boolean
        Public Property ShowExportButton() As Boolean
        Public Property ShowGotoPageButton() As Boolean
        Public Property ShowGroupTreeButton() As Boolean
        Public Property ShowTextSearchButton() As Boolean
        Public Property ShowZoomButton() As Boolean

    End Class

End Namespace
