' Exposes the PaidWithoutIssuanceMN.rpt layout as a typed ReportClass, with named accessors for
' seven sections and five parameter fields. The resource-name overrides fix which embedded layout
' the base class uses. Each accessor returns the item at a fixed position in the loaded
' definition, so the order in the .rpt must match the indices here.
Option Strict On
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel


''' <summary>
'''   Summary description for PaidWithoutIssuanceMN.
''' </summary>
Public Class PaidWithoutIssuanceMN
    Inherits ReportClass


''' <summary>
''' There is no report-specific initialization, and construction is left to ReportClass.
''' </summary>
Public Sub New()
MyBase.New
End Sub


''' <summary>
''' ResourceName and FullResourceName both return PaidWithoutIssuanceMN.rpt and ignore writes, so a
''' rename must update both.
''' </summary>
Public Overrides Property ResourceName() As String
	Get
		Return "PaidWithoutIssuanceMN.rpt"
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


Public Overrides Property FullResourceName() As String
	Get
		Return "PaidWithoutIssuanceMN.rpt"
	End Get
	Set
		'Do nothing
	End Set
End Property


''' <summary>
''' Section names are out of numeric order: index 0 is Section3, 1 is Section1, 2 is Section7 and 3
''' is Section4. The name cannot be used to work out the position.
''' </summary>
<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		Return Me.ReportDefinition.Sections(0)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		Return Me.ReportDefinition.Sections(1)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property Section7() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		Return Me.ReportDefinition.Sections(2)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		Return Me.ReportDefinition.Sections(3)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		' The two report footers sit at 4 and 5, ahead of Section2 at index 6. Index 6 is the last
		' section read, so the layout needs at least seven sections.
		Return Me.ReportDefinition.Sections(4)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property ReportFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		Return Me.ReportDefinition.Sections(5)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
	Get
		Return Me.ReportDefinition.Sections(6)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property Parameter_RPTHEADING() As CrystalDecisions.Shared.IParameterField
	Get
		' Parameters are read by position, 0 to 4, from DataDefinition.ParameterFields. Moving a
		' parameter in the .rpt changes what each property returns without any compile-time error.
		Return Me.DataDefinition.ParameterFields(0)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property Parameter_REPORTPERIOD() As CrystalDecisions.Shared.IParameterField
	Get
		Return Me.DataDefinition.ParameterFields(1)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property Parameter_ENDOFLISTING() As CrystalDecisions.Shared.IParameterField
	Get
		Return Me.DataDefinition.ParameterFields(2)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property Parameter_USERNAME() As CrystalDecisions.Shared.IParameterField
	Get
		Return Me.DataDefinition.ParameterFields(3)
	End Get
End Property


<Browsable(false),  _
 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property Parameter_ProgramName() As CrystalDecisions.Shared.IParameterField
	Get
		' ProgramName at index 4 is the last parameter this class expects.
		Return Me.DataDefinition.ParameterFields(4)
	End Get
End Property

End Class
