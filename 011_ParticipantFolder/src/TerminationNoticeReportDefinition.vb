' Builds the termination notice report over TerminationNoticeListItems with
' TerminationNoticeReportMapping and the caller's parameters; unlike the other definitions here,
' it sets no Name.
Option Strict On
Option Explicit On
Imports WIC.Participant
Imports WIC.Reporting


Public Class TerminationNoticeReportDefinition
    Inherits TTXReportDefinition

    ''' <summary>
    ''' Built once per application domain, relative to the base directory like the other report
    ''' paths.
    ''' </summary>
    Private Shared ReadOnly ReportName As String = String.Concat(AppDomain.CurrentDomain.BaseDirectory, "..\Reports\rptTerminationNoticeReport.rpt")

    Public Sub New(ByVal terminationNoticeListItems As TerminationNoticeListItems, ByVal reportParameters() As IReportParameter)
        MyBase.Parameters = reportParameters
        MyBase.ReportPath = ReportName
        MyBase.Data = terminationNoticeListItems
        MyBase.TTXTableMapping = New TerminationNoticeReportMapping()
    End Sub

End Class
