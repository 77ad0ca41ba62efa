Option Strict On

Imports System.Security.AccessControl
Imports System.Diagnostics
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports WIC.Common


Module Module1
    'This module contains Public Constants Defaults,
    'Other commonly used procedures
    'and externally available procedures.
    Public Const MIMETO_ClinicDownloadSettings_DEFAULT_DownloadSettingsID As Integer = 1

    ''' <summary>
    ''' Traces the description together with the command's SQL text, and returns the exact text
    ''' that was traced.
    ''' </summary>
    Public Function TraceEventSQL( _
        ByVal ts As System.Diagnostics.TraceSource, _
        ByVal pcmd As System.Data.SqlClient.SqlCommand, _
        ByVal psDesc As String, _
        Optional ByVal pTraceEventType As System.Diagnostics.TraceEventType = TraceEventType.Information) _
    As String
        'Purpose: To wrapper the Trace Event function for adding SQl and Errors
        Dim sSummary As String
        sSummary = psDesc
        ' The SQL text is appended with no separator, so psDesc needs its own trailing space
        ' or newline.
        sSummary &= DBUtil.BuildSQLLogStringFromCmd(pcmd)

        ' The event ID is always 0. The level is Information unless a caller passes another
        ' one.
        ts.TraceEvent(pTraceEventType, 0, sSummary)
        Return sSummary

    End Function

End Module
