' Binds SynevelCheckPrinting.rpt to a typed report class and to a component that creates it for a
' report cache. The report class only maps section positions onto named getters and keeps no state
' of its own. CachedSynevelCheckPrinting builds a new report on each CreateReport call and passes
' on its Site. It also reports fixed cache settings whose setters do nothing.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel

''' <summary>
''' Wraps SynevelCheckPrinting.rpt, with five sections and no parameter properties. Each getter
''' reads a fixed section position, so changing the section order in the .rpt means renumbering
''' them.
''' </summary>
Public Class SynevelCheckPrinting
    Inherits ReportClass

    ''' <summary>
    ''' Only the base constructor runs; no section is touched here.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' Fixed embedded layout name; the setter ignores input, so instances cannot be pointed at
    ''' another .rpt.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "SynevelCheckPrinting.rpt"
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
            Return "SynevelCheckPrinting.rpt"
        End Get
        Set
            '  Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Browsable(false) and the Hidden serialization setting keep this getter and the ones below
    ''' out of the Properties window and out of designer-generated code.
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
            ' Index 4 is the last position read; a layout with fewer than five sections makes this
            ' getter fail.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

End Class

''' <summary>
''' Cache adapter for SynevelCheckPrinting, using the report.bmp resource beside ExportOptions as
''' its toolbox icon.
''' </summary>
<ToolboxBitmapAttribute(GetType(ExportOptions),"report.bmp")>  _
Public Class CachedSynevelCheckPrinting
    Inherits Component
    Implements ICachedReport

    ''' <summary>
    ''' Declared cacheable; the setter leaves the value unchanged.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
            '  do nothing
        End Set
    End Property

    ''' <summary>
    ''' Declared false, so logon details are not marked shareable between cached reports.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
            '  do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' The library's default timeout applies to every instance, since assignments are
            ' discarded.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            '  do nothing
        End Set
    End Property


    ''' <summary>
    ''' Creates a fresh report per call and copies this component's Site onto it.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements ICachedReport.CreateReport
        Dim tempReport as SynevelCheckPrinting = new SynevelCheckPrinting()
        tempReport.Site = Site
        Return tempReport
    End Function

    ''' <summary>
    ''' The request is unused and Nothing is returned, so no custom key is offered.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        return key
    End Function

End Class
