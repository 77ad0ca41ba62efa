' Describes the system access log report: the shared constructor resolves the report file path
' once per process, and each instance joins the caller's log items and parameters with a default
' mapping from report fields to AccessLogItem properties.
Imports System.Text
Imports WIC.Reporting
Imports WIC.Security

Public Class SystemAccessLogReportDefinition
    Inherits TTXReportDefinition

    Private Shared ReadOnly ReportName As String

    Shared Sub New()
        Dim sb As StringBuilder = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        ' The relative segment is appended directly to the application base directory, so the
        ' report is looked up one folder above it.
        ReportName = sb.Append("..\Reports\SystemAccessLog.rpt").ToString
    End Sub
    Public Sub New( _
            ByVal AccessLogItems As AccessLogItems, _
            ByVal reportParameters() As IReportParameter)
        MyBase.New()
        Name = "System Access Logon Report"
        ReportPath = ReportName
        Parameters = reportParameters
        Data = AccessLogItems
        TTXTableMapping = New SystemAccessLogReportMapping() ' default report mapping
    End Sub
End Class

Public Class SystemAccessLogReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("SystemAccessLog_ttx", "AccessLogItem")
        ' Report fields are renamed from item properties: LogonDate reads DateUsed, and TimeIn
        ' reads ApplicationStart.
        TTXFieldMappings = New TTXFieldMapping() {New TTXFieldMapping("ClinicName", "ClinicName"), _
        New TTXFieldMapping("UserId", "UserId"), _
        New TTXFieldMapping("FullName", "FullName"), _
        New TTXFieldMapping("LogonDate", "DateUsed"), _
        New TTXFieldMapping("TimeIn", "ApplicationStart"), _
        New TTXFieldMapping("TimeOut", "ApplicationEnd")}

    End Sub

End Class
