Namespace WIC.Reporting

    ''' <summary>The subreports of a report, in the order they were added.</summary>
    Public Class SubReportDefinitions
        Inherits System.Collections.Generic.List(Of SubReportDefinition)
    End Class

End Namespace
