Imports CrystalDecisions.CrystalReports.Engine

Namespace WIC.Windows.Reporting
''' <summary>
''' Contract for forms that show a Crystal ReportDocument. It is IDisposable so callers can release
''' the form after use.
''' </summary>
Public Interface IReportViewer
    Inherits IDisposable

    ''' <summary>
    ''' SetViewerCaption method responsible for setting the text of the Report Viewer Form
    ''' </summary>
    ''' <param name="caption"></param>
    ''' <remarks></remarks>
    Sub SetViewerCaption(ByVal caption As String)


    ''' <summary>
    ''' DisplayReport method responsible for displaying the CRWDocument 
    ''' in the Report Viewer.
    ''' </summary>
    ''' <param name="report"></param>
    ''' <remarks></remarks>
    Sub DisplayReport(ByVal report As ReportDocument)


    ''' <summary>
    ''' DisplayReport method responsible for displaying the CRWDocument 
    ''' and hiding report options in the Report Viewer.
    ''' </summary>
    ''' <param name="report"></param>
    ''' <param name="hidePreviewOption"></param>
    ''' <remarks></remarks>
    Sub DisplayReport(ByVal report As ReportDocument, ByVal hidePreviewOption As Boolean)


    ''' <summary>
    ''' PrintSettings property
    ''' </summary>
    ''' <returns>PrintSettings</returns>
    ''' <remarks></remarks>
    Property PrintSettings() As PrintSettings

End Interface

End Namespace
