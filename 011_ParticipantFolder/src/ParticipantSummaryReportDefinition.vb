' Builds the participant summary report from one ParticipantSummaryInfo, giving the main report
' and seven subreports each a data source taken from that object and a table mapping. The
' constructor first sets the base path, parameters, data and mapping, and then creates the
' subreport collection. It then fills in each subreport's name, data and mapping before adding it.
' The main report and PartSummCert read the same ParticipantSummaryListItems through the same
' mapping type, and the anthropometric and blood work subreports also share one mapping type.
Option Strict On
Option Explicit On
Imports WIC.Reporting
Imports WIC.Participant


Imports WIC.FoodInstruments
Public Class ParticipantSummaryReportDefinition
    Inherits TTXReportDefinition

    ''' <summary>
    ''' Shared and ReadOnly, so the path is built once from the application base directory; with a
    ''' base of C:\App\bin\ it becomes C:\App\bin\..\Reports\ParticipantSummaryReport.rpt, which
    ''' resolves to the Reports folder beside bin.
    ''' </summary>
    Private Shared ReadOnly ReportName As String = New Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\ParticipantSummaryReport.rpt").ToString

    ''' <summary>
    ''' participantSummaryInfo is dereferenced for the main data, so passing Nothing ends in a
    ''' NullReferenceException before any subreport is built.
    ''' </summary>
    Public Sub New(ByVal participantSummaryInfo As ParticipantSummaryInfo, ByVal reportParameters() As IReportParameter)
        MyBase.Name = "Participant Summary"
        MyBase.ReportPath = ReportName
        MyBase.Parameters = reportParameters
        MyBase.Data = participantSummaryInfo.ParticipantSummaryListItems
        MyBase.TTXTableMapping = New ParticipantSummaryReportMapping()
        ' Must exist before the first Add below, since every subreport is added through this
        ' property.
        MyBase.SubReportDefinitions = New SubReportDefinitions()

        'add subreport
        Dim subReportDefinition As New SubReportDefinition
        subReportDefinition.SubReportName = "PartSummCert"
        subReportDefinition.Data = participantSummaryInfo.ParticipantSummaryListItems
        subReportDefinition.TTXTableMapping = New ParticipantSummaryReportMapping()
        MyBase.SubReportDefinitions.Add(subReportDefinition)

        Dim subReportDefinitionHt As New SubReportDefinition
        subReportDefinitionHt.SubReportName = "PartSummAnthrop"
        subReportDefinitionHt.Data = participantSummaryInfo.HeightWeightListItems
        subReportDefinitionHt.TTXTableMapping = New HeightWeightBloodWorkListItemReportMapping()
        MyBase.SubReportDefinitions.Add(subReportDefinitionHt)

        Dim subReportDefinitionBW As New SubReportDefinition
        subReportDefinitionBW.SubReportName = "PartSummBW"
        ' The blood work items are converted to the height, weight and blood work list item type,
        ' which lets this subreport use the same HeightWeightBloodWorkListItemReportMapping as
        ' PartSummAnthrop.
        subReportDefinitionBW.Data = participantSummaryInfo.ConvertBloodWorkToHtWtBwLi()
        subReportDefinitionBW.TTXTableMapping = New HeightWeightBloodWorkListItemReportMapping()
        MyBase.SubReportDefinitions.Add(subReportDefinitionBW)

        Dim subReportDefinitionRiskFactor As New SubReportDefinition
        subReportDefinitionRiskFactor.SubReportName = "PartSummRiskFactor"
        subReportDefinitionRiskFactor.Data = participantSummaryInfo.PrtRiskFactorListItems
        subReportDefinitionRiskFactor.TTXTableMapping = New PrtRiskFactorReportMapping()
        MyBase.SubReportDefinitions.Add(subReportDefinitionRiskFactor)

        Dim subReportDefinitionFoodPkg As New SubReportDefinition
        subReportDefinitionFoodPkg.SubReportName = "PartSummFoodPkg"
        subReportDefinitionFoodPkg.Data = participantSummaryInfo.PrtFoodPackageListItems
        subReportDefinitionFoodPkg.TTXTableMapping = New PrtFoodPackageReportMapping()
        MyBase.SubReportDefinitions.Add(subReportDefinitionFoodPkg)

        Dim subReportDefinitionEducation As New SubReportDefinition
        subReportDefinitionEducation.SubReportName = "PartSummEducation"
        subReportDefinitionEducation.Data = participantSummaryInfo.PrtGeTopicListItems
        subReportDefinitionEducation.TTXTableMapping = New PrtGroupEducationTopicReportMapping()
        MyBase.SubReportDefinitions.Add(subReportDefinitionEducation)

        Dim subReportDefinitionFoodInst As New SubReportDefinition
        subReportDefinitionFoodInst.SubReportName = "PartSummFoodInst"
        subReportDefinitionFoodInst.Data = participantSummaryInfo.PrtFoodInstrumentListItems
        subReportDefinitionFoodInst.TTXTableMapping = New PrtFoodInstrumentsReportMapping()
        MyBase.SubReportDefinitions.Add(subReportDefinitionFoodInst)

    End Sub

End Class
