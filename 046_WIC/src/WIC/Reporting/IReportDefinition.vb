Namespace WIC.Reporting

    ''' <summary>
    ''' A report to run: its title, the report file, the parameters handed to it and the subreports
    ''' it holds.
    ''' </summary>
    Public Interface IReportDefinition
        Property Name() As String
        Property ReportPath() As String
        Property Parameters() As IReportParameter()
        Property SubReportDefinitions() As SubReportDefinitions
    End Interface

End Namespace
