Namespace WIC.Windows.Reporting

    ''' <summary>
    ''' The ReportDefinition class is used to identify the report and it's configuration information
    ''' as well as to store the data passed to it by the reporting applicaiton's form
    ''' </summary>
    Public MustInherit Class TTXQueryReportDefinition
        Inherits WIC.Reporting.TTXReportDefinition

    End Class


End Namespace
