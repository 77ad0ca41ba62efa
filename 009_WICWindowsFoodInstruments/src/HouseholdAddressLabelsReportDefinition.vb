' Selects one of three address label report layouts by label type and binds household address
' label data to it through a label mapping. The shared constructor builds all three file paths
' once, before any instance is created, so the instance constructor only has to choose one.
#Region " Imports "

Imports System
Imports System.Text

Imports Wic.Common
Imports Wic.Participant
Imports Wic.Reporting

#End Region

Public Class HouseholdAddressLabelsReportDefinition
    Inherits TTXReportDefinition

#Region " Class Member Declarations "

    Private Shared ReadOnly ReportNameImageWriter As String
    Private Shared ReadOnly ReportName5160 As String
    Private Shared ReadOnly ReportName5163 As String

    Private Shared ReadOnly DefaultReportParameters As IReportParameter()

#End Region

#Region " Class Methods "

    ''' <summary>
    ''' Runs once, before the first use of the class; each path is the application base directory
    ''' followed by a relative path into a Reports folder.
    ''' </summary>
    Shared Sub New()
        Dim reportPathImageWriter As New StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        Dim reportPath5160 As New StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        Dim reportPath5163 As New StringBuilder(AppDomain.CurrentDomain.BaseDirectory)

        ReportNameImageWriter = reportPathImageWriter.Append("..\Reports\HouseholdAddressLabelReport.rpt").ToString
        ReportName5160 = reportPath5160.Append("..\Reports\AddressLabelsforHousehold_5160.rpt").ToString
        ReportName5163 = reportPath5163.Append("..\Reports\AddressLabelsforHousehold_5163.rpt").ToString
        ' Pairs the parameter name parReportName with heading text; the instance constructor does
        ' not use this array and takes the caller's parameters instead.
        DefaultReportParameters = New IReportParameter() {New ReportParameter("parReportName", "Heading for Report")}
    End Sub

    Public Sub New(ByVal householdAddressLabels As HouseholdAddressLabels, ByVal reportParameters As IReportParameter(), ByVal labelType As AddressLabelSettings.lteLabelTypeEnumType)
        Me.Name = "Household Address Labels Report"
        Me.Name = "Address Label Notice"

        Dim labelReportPath As String
        ' Each supported label type maps to its own layout file. For example, Label5163 selects
        ' the AddressLabelsforHousehold_5163 report.
        Select Case labelType
            Case AddressLabelSettings.lteLabelTypeEnumType.LabelImageWriter
                labelReportPath = ReportNameImageWriter
            Case AddressLabelSettings.lteLabelTypeEnumType.Label5160
                labelReportPath = ReportName5160
            Case AddressLabelSettings.lteLabelTypeEnumType.Label5163
                labelReportPath = ReportName5163
            ' Any other value, such as an out-of-range integer cast to the enum, throws before the
            ' path, parameters or data are set.
            Case Else
                Throw New System.Exception("Invalid Label Type.")
        End Select

        Me.ReportPath = labelReportPath

        Me.Parameters = reportParameters

        Me.Data = householdAddressLabels

        ' Supplies the mapping that shapes the label data for the chosen layout.
        Me.TTXTableMapping = New HouseholdAddressLabelsReportMapping
    End Sub

#End Region

End Class
