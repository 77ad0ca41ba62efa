Namespace WIC.Reporting

    ''' <summary>
    ''' A named value handed to a report, such as its heading or the period it covers.
    ''' </summary>
    Public Interface IReportParameter
        Property Name() As String
        Property Value() As Object
    End Interface

End Namespace
