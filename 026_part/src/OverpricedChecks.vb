' Binds OverpricedChecks.rpt to a typed report class and to a cacheable component that creates it.
' The report class maps five sections and three parameter fields to fixed indices in the base
' class's definitions. Here the section names run in step with their positions, Section1 at index
' 0 through Section5 at index 4. CachedOverpricedChecks hands out a new report instance per call
' with the component's Site, and reports fixed cache settings.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel

Public Class OverpricedChecks
    Inherits ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' Returns the fixed layout name and discards assignments, so instances always load this .rpt.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "OverpricedChecks.rpt"
        End Get
        Set
            '  Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            '  Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "OverpricedChecks.rpt"
        End Get
        Set
            '  Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Hidden from the Properties window and from designer serialization, like every getter below.
    ''' Each section getter reads the index equal to its name's number minus one, so Section1 reads
    ''' 0 through Section5 reading 4.
    ''' </summary>
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    ''' <summary>
    ''' Parameters carry a par prefix and are read by position: heading at 0, user name at 1, period
    ''' at 2. Code that sets values through these fields depends on that order in the .rpt.
    ''' </summary>
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_parReportHeading() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_parUserName() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_parPeriod() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

End Class

''' <summary>
''' Adapts OverpricedChecks to ICachedReport so a caching host can create it, using report.bmp
''' beside ExportOptions as the toolbox icon.
''' </summary>
<ToolboxBitmapAttribute(GetType(ExportOptions),"report.bmp")>  _
Public Class CachedOverpricedChecks
    Inherits Component
    Implements ICachedReport

    ''' <summary>
    ''' Cacheability is fixed on; the setter ignores any value.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
            '  do nothing
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
            '  do nothing
        End Set
    End Property

    ''' <summary>
    ''' Default timeout from CachedReportConstants; it cannot be changed per instance because the
    ''' setter discards the value.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            '  do nothing
        End Set
    End Property


    ''' <summary>
    ''' A new OverpricedChecks is made on each call, with this component's Site copied across so the
    ''' report shares its container.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements ICachedReport.CreateReport
        Dim tempReport as OverpricedChecks = new OverpricedChecks()
        tempReport.Site = Site
        Return tempReport
    End Function

    ''' <summary>
    ''' No custom cache key: the request argument goes unused and Nothing comes back.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        return key
    End Function

End Class
