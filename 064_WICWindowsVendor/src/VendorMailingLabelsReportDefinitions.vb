' Configures address labels for vendor letters in one of three label layouts. The shared
' constructor builds the three .rpt paths and one title parameter once. Each instance then chooses
' a path from the label type and binds the shared parameters, the letter items and a label table
' mapping.
Imports System.Text
Imports WIC.Common
Imports WIC.Vendor
Imports Wic.Reporting

Public Class VendorMailingLabelsReportDefinitions
    Inherits TTXReportDefinition
#Region "Report Constants"

    Shared ReadOnly ReportNameImageWriter As String
    Shared ReadOnly ReportName5160 As String
    Shared ReadOnly ReportName5163 As String

    Shared ReadOnly ReportParameters As IReportParameter()

#End Region

#Region "Constructors"

    Shared Sub New()
        Dim loadLocation As StringBuilder

        loadLocation = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        ReportNameImageWriter = loadLocation.Append("..\Reports\VendorAddressLabels.rpt").ToString()

        ' A fresh builder is needed for each path; reusing the previous one would append this file
        ' name onto the earlier path.
        loadLocation = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        ReportName5160 = loadLocation.Append("..\Reports\VendorAddressLabels_5160.rpt").ToString()

        loadLocation = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        ReportName5163 = loadLocation.Append("..\Reports\VendorAddressLabels_5163.rpt").ToString()

        ReportParameters = New IReportParameter() { _
                New ReportParameter("parReportName", "Address Labels for Vendors") _
            }
    End Sub

    Public Sub New(ByVal vendorLetterItems As VendorLetterItems, ByVal labelType As AddressLabelSettings.lteLabelTypeEnumType)

        Me.Name = "Address Label Notice"

        'Determine the report name.
        Dim chosenReportName As String
        ' Maps each known label type to its own layout file; for example, Type5160 gives the base
        ' directory plus ..\Reports\VendorAddressLabels_5160.rpt.
        Select Case labelType
            Case AddressLabelSettings.lteLabelTypeEnumType.ImageWriter
                chosenReportName = ReportNameImageWriter
            Case AddressLabelSettings.lteLabelTypeEnumType.Type5160
                chosenReportName = ReportName5160
            Case AddressLabelSettings.lteLabelTypeEnumType.Type5163
                chosenReportName = ReportName5163
            ' Any other value, such as an integer cast to the enum, throws before ReportPath,
            ' Parameters or Data is set, though Name has already been assigned.
            Case Else
                Throw New System.Exception("Invalid Label Type.")
        End Select

        Me.ReportPath = chosenReportName

        ' The caller passes no parameters here, so every label report gets the shared array
        ' holding only parReportName.
        Me.Parameters = ReportParameters
        Me.Data = vendorLetterItems
        Me.TTXTableMapping = New VendorMailingLabelsReportMappings

    End Sub

#End Region

End Class
