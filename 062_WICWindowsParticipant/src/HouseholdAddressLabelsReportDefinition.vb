' Builds the report definition for household address labels by choosing one of three label layouts
' when the object is created. The shared constructor resolves each layout's file path once,
' relative to the application base directory. The instance constructor then picks a path by label
' type and attaches the caller's parameters, the label data and a table mapping. An unsupported
' label type throws before any path, parameters, data or mapping is assigned.
Imports WIC.Common
Imports WIC.Reporting

Public Class HouseholdAddressLabelsReportDefinition
    Inherits TTXReportDefinition

#Region " Contants "

    ''' <summary>
    ''' The report Name
    ''' </summary>
    Private Shared ReadOnly ReportNameImageWriter As String
    Private Shared ReadOnly ReportName5160 As String
    Private Shared ReadOnly ReportName5163 As String

    ''' <summary>
    ''' The report parameters
    ''' </summary>
    Private Shared ReadOnly ReportParameters() As IReportParameter

#End Region

#Region "Property Overrideds"

#End Region

#Region " Public Methods "

    Shared Sub New()

        ' Each path gets its own StringBuilder because Append changes the builder in place, so
        ' reusing one would chain the file names together. For a base directory of C:\App\bin\ the
        ' result is C:\App\bin\..\Reports\HouseholdAddressLabelReport.rpt, which resolves to a
        ' file under C:\App\Reports.
        Dim BaseDirectory As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        HouseholdAddressLabelsReportDefinition.ReportNameImageWriter = BaseDirectory.Append("..\Reports\HouseholdAddressLabelReport.rpt").ToString

        Dim BaseDirectory2 As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        HouseholdAddressLabelsReportDefinition.ReportName5160 = BaseDirectory2.Append("..\Reports\AddressLabelsforHousehold_5160.rpt").ToString

        Dim BaseDirectory3 As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        HouseholdAddressLabelsReportDefinition.ReportName5163 = BaseDirectory3.Append("..\Reports\AddressLabelsforHousehold_5163.rpt").ToString

        HouseholdAddressLabelsReportDefinition.ReportParameters = New IReportParameter() _
               {New ReportParameter("parReportName", "Heading for Report")}
    End Sub

    ''' <summary>
    ''' Used to display a Household Address Labels Report. The Household Address Labels Report
    ''' will be displayed based upon the criteria selected from the user.
    ''' </summary>
    Public Sub New(ByVal householdAddressLabels As WIC.Participant.HouseholdAddressLabels, ByVal reportParameters() As IReportParameter, ByVal labelType As AddressLabelSettings.lteLabelTypeEnumType)
        MyBase.New()

        Me.Name = "Household Address Labels Report"
        Me.Name = "Address Label Notice"

        Dim LReportName As String

        ' ImageWriter3110, Avery5160 and Avery5163 each map to their own .rpt file. Any other enum
        ' value reaches Case Else and throws, so no instance is created for it.
        Select Case labelType
            Case AddressLabelSettings.lteLabelTypeEnumType.ImageWriter3110
                LReportName = HouseholdAddressLabelsReportDefinition.ReportNameImageWriter
            Case AddressLabelSettings.lteLabelTypeEnumType.Avery5160
                LReportName = HouseholdAddressLabelsReportDefinition.ReportName5160
            Case AddressLabelSettings.lteLabelTypeEnumType.Avery5163
                LReportName = HouseholdAddressLabelsReportDefinition.ReportName5163
            Case Else
                Throw New System.Exception("Invalid Label Type.")
        End Select
        Me.ReportPath = LReportName

        Me.Parameters = reportParameters

        Me.Data = householdAddressLabels

        ' A new mapping object is created for every definition, so instances never share one.
        Me.TTXTableMapping = New HouseholdAddressLabelsReportMapping

    End Sub

#End Region

End Class
