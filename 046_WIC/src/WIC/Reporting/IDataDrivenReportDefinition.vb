Namespace WIC.Reporting

    ''' <summary>
    ''' A report that is filled from data: the data object and the step that readies it for the
    ''' report before the report is filled.
    ''' </summary>
    Public Interface IDataDrivenReportDefinition
        Property Data() As Object
        Sub InitializeData()
    End Interface

End Namespace
