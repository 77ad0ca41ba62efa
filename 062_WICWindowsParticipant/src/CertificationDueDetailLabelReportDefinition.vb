' Selects one of three address label report layouts for certification due details by label type,
' and binds the label list items with a fixed parameter array.
Imports WIC.Participant
Imports WIC.Reporting

Public Class CertificationDueDetailLabelReportDefinition
	Inherits TTXReportDefinition

	Private Shared ReadOnly ReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\AddressLabelsForCertificationDue.rpt"
	Private Shared ReadOnly ReportName5160 As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\AddressLabelsForCertificationDue_5160.rpt"
	Private Shared ReadOnly ReportName5163 As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\AddressLabelsForCertificationDue_5163.rpt"
	''' <summary>
	''' This one shared array, built once, is what every instance passes to Parameters; callers
	''' supply no parameters to this constructor.
	''' </summary>
	Private Shared ReadOnly ReportParameters As IReportParameter() = New IReportParameter() _
			{
				New ReportParameter("parReportName", "Address Labels for Certtification Due Detail Notice")
			}

	Public Sub New(CertificationDueDetailLabelListItems As CertificationDueDetailLabelListItems, labelType As WIC.Common.AddressLabelSettings.lteLabelTypeEnumType)
		Name = "Address Label Notice"

		' Only these three label types map to a layout; any other value leaves ReportPath
		' unassigned by this constructor.
		Select Case labelType
			Case WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.bplt3_3_8thRegularLetter
				ReportPath = ReportName

			Case WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.bplt1_2752X1hOneAcrossTwoDown
				ReportPath = ReportName5160

			Case WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.bplt1_1_3rdOnePerPage
				ReportPath = ReportName5163
		End Select

		Parameters = ReportParameters
		Data = CertificationDueDetailLabelListItems
		TTXTableMapping = New CertificationDueDetailLabelReportMapping()
	End Sub
End Class
