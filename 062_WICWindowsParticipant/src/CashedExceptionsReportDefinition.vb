' Builds the voided/stolen/lost and cashed exceptions report, whose VoidReason subreport reads the
' same exception items as the main report. The subreport gets its own mapping instance with the
' table name set to VoidStolenAndCashed_ttx. The main report's mapping keeps whatever name its
' type gives by default.
Imports WIC.Reporting
Imports WIC.Reporting.TTXTableMapping
Imports WIC.FoodInstruments
Public Class CashedExceptionsReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition

    Private Shared ReportParameters() As IReportParameter

    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\VoidStolenAndCashed.rpt"

    Public Sub New(ByVal data As WIC.FoodInstruments.CashedExceptionsListItems, _
                       ByVal reportParameters() As WIC.Reporting.IReportParameter)
        Me.Name = "Voided/Stolen/Lost and Cashed Exceptions"
        Me.ReportPath = ReportName
        Me.Parameters = reportParameters
        Me.Data = data
        Me.TTXTableMapping = New CashedExceptionsReportMapping()
        Me.SubReportDefinitions = New WIC.Reporting.SubReportDefinitions()

        Dim subReportDefinition As New WIC.Reporting.SubReportDefinition()
        ' A separate instance lets the table name change without touching the main report's
        ' mapping.
        Dim subTTXReportMapping As CashedExceptionsReportMapping
        subTTXReportMapping = New CashedExceptionsReportMapping()
        subTTXReportMapping.TTXTableName = "VoidStolenAndCashed_ttx"

        subReportDefinition.SubReportName = "VoidReason"
        subReportDefinition.Data = data
        subReportDefinition.TTXTableMapping = subTTXReportMapping
        Me.SubReportDefinitions.Add(subReportDefinition)

    End Sub

End Class
