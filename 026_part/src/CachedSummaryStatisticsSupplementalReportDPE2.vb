Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel
Imports System.Drawing

<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")>  _
Public Class CachedSummaryStatisticsSupplementalReportDPE2
    Inherits Component
    Implements ICachedReport
    
    Public Sub New()
    End Sub
    
    ''' <summary>
    ''' Setter discards the value, so this report is always cacheable.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set
            'do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Always False, and callers cannot make the cache share database logon details.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Builds a new report on each call and gives it this component's Site, placing it in the same
    ''' container.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim Report As SummaryStatisticsSupplementalReportDPE2 = New SummaryStatisticsSupplementalReportDPE2()
        Report.Site = Me.Site
        Return Report
    End Function
    
    ''' <summary>
    ''' Returns Nothing for every request, so agency and month-end values never vary the key.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        
        'The key will default to the rpt filename (without path information).
        'If the parameters in the request are not the default values, then you can generate the key here.
        
        Return key
    End Function
End Class
