Imports System.drawing.printing
Imports CrystalDecisions.CrystalReports.Engine

Namespace WIC.Windows.Reporting
''' <summary>
''' Modal preview of a Crystal ReportDocument. Its own Print button prints with PrintSettings,
''' because the viewer's built-in print button is turned off in the designer.
''' </summary>
Public Class frmDefaultReportViewer
#Region "Members"
    Implements IReportViewer

    ''' <summary>
    ''' Starts with a new PrintSettings, so Print has an object to read even if the setter is never
    ''' called.
    ''' </summary>
    Private mPrintSettings As PrintSettings = New PrintSettings
#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Public"

    ''' <summary>
    ''' PrintSettings property
    ''' </summary>
    ''' <returns>PrintSettings</returns>
    ''' <remarks></remarks>
    Public Property PrintSettings() As PrintSettings Implements IReportViewer.PrintSettings
        Get
            Return mPrintSettings
        End Get
        Set(ByVal Value As PrintSettings)
            mPrintSettings = Value
        End Set
    End Property
#End Region

#Region "Private"
    ''' <summary>
    ''' This method will close the current form.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
#End Region

#Region "Implements IReportViewer"
    ''' <summary>
    ''' DisplayReport method responsible for displaying the CRWDocument 
    ''' in the Report Viewer.
    ''' </summary>
    ''' <param name="report"></param>
    ''' <remarks></remarks>
    Public Sub DisplayReport(ByVal report As ReportDocument) Implements IReportViewer.DisplayReport
        crvViewer.ReportSource = report

        ' ShowDialog blocks, and the caller continues only after the form is closed.
        Me.ShowDialog()

    End Sub

    ''' <summary>
    ''' SetViewerCaption method responsible for setting the text of the Report Viewer Form
    ''' </summary>
    ''' <param name="caption"></param>
    ''' <remarks></remarks>
    Public Sub SetViewerCaption(ByVal caption As String) Implements IReportViewer.SetViewerCaption
        Me.Text = caption
    End Sub

    Public Sub DisplayReport(ByVal report As CrystalDecisions.CrystalReports.Engine.ReportDocument, ByVal hidePreviewOption As Boolean) Implements IReportViewer.DisplayReport
        crvViewer.ReportSource = report


        If hidePreviewOption Then
            HideOptions()
        End If
        Me.ShowDialog()
    End Sub

    Private Sub HideOptions()
        crvViewer.ShowRefreshButton = False
        crvViewer.DisplayGroupTree = False
        crvViewer.DisplayBackgroundEdge = False
        crvViewer.ShowExportButton = False
        crvViewer.ShowGotoPageButton = False
        crvViewer.ShowGroupTreeButton = False
        crvViewer.ShowPrintButton = False
        crvViewer.ShowTextSearchButton = False
        crvViewer.ShowZoomButton = False


    End Sub

#End Region



    ''' <summary>
    ''' Prints the report on screen with the stored settings, which replace the document's own print
    ''' options. A page range of 0 to 0 prints all pages. Errors go to a message box and are not
    ''' passed to the caller.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            Me.Cursor = System.Windows.Forms.Cursors.AppStarting

            ' The source must be a ReportDocument. A wrong type or Nothing fails here or on the
            ' next line and ends in the message box.
            Dim myReportDocument As ReportDocument = CType(crvViewer.ReportSource, ReportDocument)

            myReportDocument.PrintOptions.PrinterDuplex = Me.PrintSettings.DuplexSetting
            myReportDocument.PrintOptions.PaperOrientation = Me.PrintSettings.PaperOrientation

            myReportDocument.PrintOptions.PrinterName = Me.PrintSettings.PrinterName
            myReportDocument.PrintOptions.PaperSource = Me.PrintSettings.Tray

            myReportDocument.PrintToPrinter(Me.PrintSettings.Copies, Me.PrintSettings.Collate, 0, 0)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        Finally
            ' The cursor is restored in Finally, so a failed print does not leave the busy cursor
            ' showing.
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

End Class
End Namespace
