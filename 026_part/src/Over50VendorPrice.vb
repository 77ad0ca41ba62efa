' Binds Over50VendorPrice.rpt to a typed report class and to a cacheable component that creates
' it. Over50VendorPrice exposes seven sections and three parameter fields by fixed index into the
' base report's collections. CachedOver50VendorPrice's CreateReport returns a new instance
' carrying the component's Site. Every setter ignores its value, so the resource name,
' cacheability and timeout are fixed by the code.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel

''' <summary>
''' Holds no fields; every getter reads from the base class's ReportDefinition or DataDefinition.
''' </summary>
Public Class Over50VendorPrice
    Inherits ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' Must equal the embedded .rpt name; the setter drops any assignment.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "Over50VendorPrice.rpt"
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
            Return "Over50VendorPrice.rpt"
        End Get
        Set
            '  Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Section numbers are out of step with their indices: Section3 is index 0, Section1 index 1
    ''' and Section8 index 2. Choose a getter by the position it reads. Browsable(false) and the
    ''' Hidden serialization setting keep all these getters out of the Properties window and out of
    ''' designer-generated code.
    ''' </summary>
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section8() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section9() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    ''' <summary>
    ''' Section4 reads index 5 and Section2 index 6, the last of the seven positions 0 to 6. Moving
    ''' sections in the .rpt changes what each getter returns.
    ''' </summary>
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    ''' <summary>
    ''' Parameters are read by position 0 to 2, so their order in the .rpt must match.
    ''' Parameter_FiscalPeriod at index 1 lies between the heading and user-name fields.
    ''' </summary>
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_RPTHEADING() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_FiscalPeriod() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_USERNAME() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

End Class

''' <summary>
''' Adapts Over50VendorPrice to ICachedReport for a caching host, using the report.bmp resource
''' beside ExportOptions as its toolbox icon.
''' </summary>
<ToolboxBitmapAttribute(GetType(ExportOptions),"report.bmp")>  _
Public Class CachedOver50VendorPrice
    Inherits Component
    Implements ICachedReport

    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
            '  do nothing
        End Set
    End Property

    ''' <summary>
    ''' False, so the report does not declare its logon details shareable across cached copies;
    ''' assignments are ignored.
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
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            '  do nothing
        End Set
    End Property


    ''' <summary>
    ''' Each call returns a new report; copying Site lets it sit in this component's container.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements ICachedReport.CreateReport
        Dim tempReport as Over50VendorPrice = new Over50VendorPrice()
        tempReport.Site = Site
        Return tempReport
    End Function

    ''' <summary>
    ''' Ignores the request and returns Nothing, so no request-specific cache key is given.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        return key
    End Function

End Class
