' Wraps rptMonthlyTerminationSummaryDetailReport.rpt as a typed report class with a companion
' cache component that produces new instances. The report class maps nine section accessors and
' eight parameter accessors onto fixed positions in the loaded definition. Its parameter list
' carries the four fields of rptMonthlyTerminationDetailReport twice: once under their plain names
' and once prefixed with that report's file name. The cache component reports fixed cache settings
' and creates each report through CreateReport, which copies its Site onto the new document.
Imports System.ComponentModel
Imports System.Drawing
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine


Public Class rptMonthlyTerminationSummaryDetailReport
    Inherits ReportClass

    ''' <summary>
    ''' Returns the .rpt file name for both resource properties. The setter ignores assignment, so
    ''' this class always refers to the same layout.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "rptMonthlyTerminationSummaryDetailReport.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "rptMonthlyTerminationSummaryDetailReport.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Section names are out of order relative to their indexes: Section3 0, Section1 1, Section12
    ''' 2, Section14 3, Section5 4, Section15 5, Section13 6, Section4 7, Section2 8. For example,
    ''' Section12 reads index 2 and Section2 reads index 8, so the number in a name says nothing
    ''' about position.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section12() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section14() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(3)
        End Get
    End Property


    ''' <summary>
    ''' Section5 at index 4 sits between Section14 and Section15. Renumbering sections in the .rpt
    ''' shifts these positions without any compile error here.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section15() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section13() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(6)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(7)
        End Get
    End Property

    ''' <summary>
    ''' Section2 at index 8 is the last accessor, so the layout needs at least nine sections for all
    ''' of them to resolve.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(8)
        End Get
    End Property


    ''' <summary>
    ''' The first four parameters, 0 to 3, use the same names and order as the accessors of
    ''' rptMonthlyTerminationDetailReport: parReportHeading, parAgencyName, parReportType, USERNAME.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_parReportHeading() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_parAgencyName() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_parReportType() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_USERNAME() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

    ''' <summary>
    ''' Indexes 4 to 7 repeat those four names behind a prefix that joins the detail report's file
    ''' name and extension, in the same order: heading 4, agency name 5, report type 6, USERNAME 7.
    ''' The two groups are separate positions in the list, so each field must be reached through its
    ''' own accessor.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_rptMonthlyTerminationDetailReportrpt_parReportHeading() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_rptMonthlyTerminationDetailReportrpt_parAgencyName() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_rptMonthlyTerminationDetailReportrpt_parReportType() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_rptMonthlyTerminationDetailReportrpt_USERNAME() As CrystalDecisions.Shared.IParameterField
        Get
            ' The prefixed USERNAME, at index 7, is the highest parameter position read here.
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property


End Class

'---------------------------------------------------------------------------------------------------------------

<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedrptMonthlyTerminationSummaryDetailReport
    Inherits Component
    Implements ICachedReport

    ''' <summary>
    ''' Always Nothing; request is unused, and the method is Overridable so a subclass can supply a
    ''' key.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        Return key
    End Function
    ''' <summary>
    ''' True whatever is assigned, so the cache may store this report.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            'Do nothing
        End Set
    End Property
    ''' <summary>
    ''' False whatever is assigned; the setter is empty.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
            'Do Nothing
        End Set
    End Property

    ''' <summary>
    ''' Each call builds a new report and gives it this component's Site, which is Nothing when the
    ''' component is unsited.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rptDoc As rptMonthlyTerminationSummaryDetailReport = New rptMonthlyTerminationSummaryDetailReport
        rptDoc.Site = MyBase.Site
        Return rptDoc
    End Function
    ''' <summary>
    ''' Returns CachedReportConstants.DEFAULT_TIMEOUT, the value shared by the other cache
    ''' components here. Assigned values are dropped.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            'Do Nothing
        End Set
    End Property
End Class
