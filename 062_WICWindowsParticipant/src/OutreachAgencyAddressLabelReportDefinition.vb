' Describes outreach agency address labels: the label type picks which label layout is used, and a
' fixed heading parameter plus OutreachAgencyListingMapping bind the agency list.
Imports WIC.Reporting
Imports WIC.Utilities.UtilitiesConstants
Imports WIC.Common
Public Class OutreachAgencyAddressLabelReportDefinition
    Inherits TTXReportDefinition

    'REPORT NAMES
    Private Shared ReadOnly ReportNameImageWriter As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\" + "AddressLabelsforStateOutreach.rpt"
    Private Shared ReadOnly ReportName5160 As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\" + "AddressLabelsforStateOutreach_5160.rpt"
    Private Shared ReadOnly ReportName5163 As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\" + "AddressLabelsforStateOutreach_5163.rpt"

    ''' <summary>
    ''' Built once when the type is initialised and assigned to every instance, so callers cannot
    ''' supply their own parameters for this report.
    ''' </summary>
    Private Shared ReadOnly ReportParameters() As IReportParameter = _
       New IReportParameter() {New WIC.Reporting.ReportParameter("parReportName", "Heading for Report")}


    Public Sub New(ByVal outreachAgencylistItems As Utilities.OutreachAgencyListItems, ByVal labelType As AddressLabelSettings.lteLabelTypeEnumType)
        MyBase.Name = "Outreach Address Labels"

        Dim reportFile As String
        ' 5163 labels get the 5163 layout; both 5160 and OtherLabels share the 5160 layout. Any
        ' other enum value throws before any base property is set.
        Select Case labelType
            Case AddressLabelSettings.lteLabelTypeEnumType.ImageWriter5163Labels
                reportFile = ReportName5163
            Case AddressLabelSettings.lteLabelTypeEnumType.ImageWriter5160Labels
                reportFile = ReportName5160
            Case AddressLabelSettings.lteLabelTypeEnumType.OtherLabels
                reportFile = ReportName5160
            Case Else
                Throw New Exception("Invalid Label Type.")
        End Select

        MyBase.ReportPath = reportFile
        MyBase.Parameters = ReportParameters
        MyBase.Data = outreachAgencylistItems
        MyBase.TTXTableMapping = New OutreachAgencyListingMapping
    End Sub
End Class
