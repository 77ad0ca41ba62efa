Imports RALRIVEL.Reporting

Namespace WIC.Windows.Reporting
''' <summary>
''' Print settings plus the viewer that shows the report before it is printed.
''' </summary>
Public Interface IScreenViewerSettings
    Inherits IPrintSettings

    ''' <summary>
    ''' Viewer property
    ''' </summary>
    ''' <value>IReportViewer</value>
    ''' <returns>IReportViewer</returns>
    ''' <remarks></remarks>
    Property Viewer() As IReportViewer
End Interface
End Namespace
