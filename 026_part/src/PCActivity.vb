' Wraps the Crystal Reports layout stored as the resource PCActivity.rpt in a typed ReportClass,
' so callers can reach its sections and parameter fields by name instead of by index. The three
' overridden properties fix which embedded layout the base class uses, and they ignore any value
' assigned to them. Each accessor below indexes the loaded report's ReportDefinition.Sections or
' DataDefinition.ParameterFields by position. Each one is therefore correct only while the .rpt
' keeps the same section and parameter order, with sections at 0 to 22 and parameters at 0 to 7.
Option Strict On
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel


''' <summary>
'''   Summary description for PCActivity.
''' </summary>
Public Class PCActivity
    Inherits ReportClass


''' <summary>
''' All setup is left to the ReportClass constructor, and nothing specific to this report happens
''' here.
''' </summary>
Public Sub New()
MyBase.New
End Sub


''' <summary>
''' Names the embedded .rpt resource that the ReportClass base uses to find this layout. The setter
''' discards assignments, so the name cannot be redirected at run time.
''' </summary>
Public Overrides Property ResourceName() As String
	Get
		Return "PCActivity.rpt"
	End Get
	Set
		'Do nothing
	End Set
End Property


''' <summary>
''' Fixed at True. As with the other overrides, writes are ignored, so the value is the same for
''' every instance.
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
''' Returns the same string as ResourceName, so renaming the .rpt means changing both getters
''' together.
''' </summary>
Public Overrides Property FullResourceName() As String
	Get
		Return "PCActivity.rpt"
	End Get
	Set
        'Do nothing
	End Set
End Property


''' <summary>
''' Browsable(false) hides these accessors from the designer's property grid. The Hidden
''' serialization setting keeps the designer from writing them into generated code, because each
''' value is read from the loaded definition rather than stored.
''' </summary>
<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		' Sections are fetched by position, not by name. If a section is added, removed or moved
		' in the .rpt, every accessor after that point returns the wrong section.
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
Public ReadOnly Property GroupHeaderSection7() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		' Group header names do not follow their indices. The headers at 2 through 10 are numbered
		' 7, 1, 2, 3, 9, 4, 5, 6, 8, so the number in a name says nothing about where the section
		' sits.
		Return Me.ReportDefinition.Sections(2)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		Return Me.ReportDefinition.Sections(3)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property GroupHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		Return Me.ReportDefinition.Sections(4)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property GroupHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		Return Me.ReportDefinition.Sections(5)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property GroupHeaderSection9() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		Return Me.ReportDefinition.Sections(6)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property GroupHeaderSection4() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		Return Me.ReportDefinition.Sections(7)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property GroupHeaderSection5() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		Return Me.ReportDefinition.Sections(8)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property GroupHeaderSection6() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		Return Me.ReportDefinition.Sections(9)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property GroupHeaderSection8() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		Return Me.ReportDefinition.Sections(10)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		' Section3 at index 11 sits between the last group header at index 10 and the first group
		' footer at index 12.
		Return Me.ReportDefinition.Sections(11)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property GroupFooterSection8() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		' The footers at 12 through 20 carry the header numbers in mirror order: 8, 6, 5, 4, 9, 3,
		' 2, 1, 7. GroupFooterSection7 at 20 is the last footer, just as GroupHeaderSection7 at 2
		' is the first header.
		Return Me.ReportDefinition.Sections(12)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property GroupFooterSection6() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		Return Me.ReportDefinition.Sections(13)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property GroupFooterSection5() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		Return Me.ReportDefinition.Sections(14)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property GroupFooterSection4() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		Return Me.ReportDefinition.Sections(15)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property GroupFooterSection9() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		Return Me.ReportDefinition.Sections(16)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property GroupFooterSection3() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		Return Me.ReportDefinition.Sections(17)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property GroupFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		Return Me.ReportDefinition.Sections(18)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		Return Me.ReportDefinition.Sections(19)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property GroupFooterSection7() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		Return Me.ReportDefinition.Sections(20)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		' Section4 and Section5 at 21 and 22 come after all the footers. Because 22 is the highest
		' index read, the .rpt must have at least 23 sections.
		Return Me.ReportDefinition.Sections(21)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		Return Me.ReportDefinition.Sections(22)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property Parameter_parReportTitle() As CrystalDecisions.Shared.IParameterField
	Get
		' Parameter fields are also read by position from DataDefinition.ParameterFields. The
		' property name plays no part in the lookup, so reordering parameters in the .rpt silently
		' changes which field each property returns.
		Return Me.DataDefinition.ParameterFields(0)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property Parameter_parReportTitle2() As CrystalDecisions.Shared.IParameterField
	Get
		Return Me.DataDefinition.ParameterFields(1)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property Parameter_parUserName() As CrystalDecisions.Shared.IParameterField
	Get
		Return Me.DataDefinition.ParameterFields(2)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property Parameter_parReportTitle3() As CrystalDecisions.Shared.IParameterField
	Get
		' parReportTitle3 sits at index 3, after parUserName at 2, so the three title parameters
		' are not contiguous.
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


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property Parameter_parSummarizeAgency() As CrystalDecisions.Shared.IParameterField
	Get
		' The three summarize parameters take the last three positions, 5 to 7, and 7 is the
		' highest parameter index this class reads.
		Return Me.DataDefinition.ParameterFields(5)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property Parameter_parSummarizeGrantee() As CrystalDecisions.Shared.IParameterField
	Get
		Return Me.DataDefinition.ParameterFields(6)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property Parameter_parSummarizeState() As CrystalDecisions.Shared.IParameterField
	Get
		Return Me.DataDefinition.ParameterFields(7)
	End Get
End Property

End Class
