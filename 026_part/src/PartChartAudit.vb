' Gives typed access to the PartChartAudit.rpt Crystal layout, covering eleven sections and five
' parameter fields. Each one is looked up by a fixed position in the loaded report definition. The
' overridden resource properties pin the embedded layout and discard assignments. Every accessor
' depends on the .rpt keeping the same ordering of sections and parameters.
Option Strict On
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel


''' <summary>
'''   Summary description for PartChartAudit.
''' </summary>
Public Class PartChartAudit
    Inherits ReportClass


''' <summary>
''' There is no report-specific initialization, and construction is left to ReportClass.
''' </summary>
Public Sub New()
MyBase.New
End Sub


''' <summary>
''' The base class uses this name to locate the embedded layout. The setter ignores assignments, so
''' every instance points at PartChartAudit.rpt.
''' </summary>
Public Overrides Property ResourceName() As String
	Get
		Return "PartChartAudit.rpt"
	End Get
	Set
		'Do nothing
	End Set
End Property


''' <summary>
''' Always True, and the setter has no effect.
''' </summary>
Public Overrides Property NewGenerator() As Boolean
	Get
		Return true
	End Get
	Set
		'Do nothing
	End Set
End Property


''' <summary>
''' Must stay equal to the value ResourceName returns, because both name the same embedded
''' PartChartAudit.rpt.
''' </summary>
Public Overrides Property FullResourceName() As String
	Get
		Return "PartChartAudit.rpt"
	End Get
	Set
		'Do nothing
	End Set
End Property


''' <summary>
''' Hidden from the property grid and from designer serialization, because each value is read from
''' the loaded definition on every call.
''' </summary>
<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		' Sections are resolved by position, so inserting or moving a section in the .rpt shifts
		' every later accessor onto a different section.
		Return Me.ReportDefinition.Sections(0)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		Return Me.ReportDefinition.Sections(1)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		' The three group headers at 2, 3 and 4 are followed by footers at 6, 7 and 8 numbered in
		' reverse, 3, 2, 1, with Section3 at index 5 between them.
		Return Me.ReportDefinition.Sections(2)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property GroupHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		Return Me.ReportDefinition.Sections(3)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property GroupHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		Return Me.ReportDefinition.Sections(4)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		Return Me.ReportDefinition.Sections(5)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property GroupFooterSection3() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		Return Me.ReportDefinition.Sections(6)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property GroupFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		Return Me.ReportDefinition.Sections(7)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		Return Me.ReportDefinition.Sections(8)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		' Section4 and Section5 at 9 and 10 come after the footers. Index 10 means the layout
		' needs at least eleven sections.
		Return Me.ReportDefinition.Sections(9)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		Return Me.ReportDefinition.Sections(10)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property Parameter_parUserId() As CrystalDecisions.Shared.IParameterField
	Get
		' Parameter lookups are positional over indices 0 to 4 and do not use the parameter's
		' name.
		Return Me.DataDefinition.ParameterFields(0)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property Parameter_parStateName() As CrystalDecisions.Shared.IParameterField
	Get
		Return Me.DataDefinition.ParameterFields(1)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property Parameter_parReportName() As CrystalDecisions.Shared.IParameterField
	Get
		' parReportName at 2 and parReportName2 at 3 are separate fields, and their order in the
		' .rpt decides which property returns which.
		Return Me.DataDefinition.ParameterFields(2)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property Parameter_parReportName2() As CrystalDecisions.Shared.IParameterField
	Get
		Return Me.DataDefinition.ParameterFields(3)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property Parameter_parReportId() As CrystalDecisions.Shared.IParameterField
	Get
		Return Me.DataDefinition.ParameterFields(4)
	End Get
End Property

End Class
