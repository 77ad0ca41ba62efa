Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel
Imports System.Drawing

''' <summary>
''' Cache wrapper for the close-out report. It hands the cache a new report object on each request
''' instead of holding one.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedReportedParticipationWICMonthlyUnduplicated
    Inherits Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' Fixed at true, because the setter ignores values.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Fixed at false, because assignments are ignored.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Uses the shared default timeout. Setting this property has no effect.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Each call builds a new report, so callers never share one instance. Site is copied so the
    ''' report sits in the same container as this component, and it is Nothing when this component
    ''' is unsited.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As ReportedParticipationWICMonthlyUnduplicated = New ReportedParticipationWICMonthlyUnduplicated
        rpt.Site = Me.Site
        Return rpt
    End Function

    ''' <summary>
    ''' Always returns Nothing, so the cache falls back to its default key built from all
    ''' parameters.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.[Shared].RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        'The key will default to the one constructed based on all parameters, when key is null or not set.
        'If you want to specify a custom key based on reportname and some, but not all parameters, return a string built based on that criteria.
        'or if you want to disable caching for this report based on some parameters, you can do so by returning Nothing only for those
        'parameter combinations.  (Simply set key = Nothing and return)
        'Key may also be built based on the RequestContext (ie. UserName, etc)
        Return key
    End Function
End Class
