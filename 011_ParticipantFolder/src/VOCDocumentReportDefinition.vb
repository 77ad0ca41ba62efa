' Builds the VOC document report for one participant, with the main report reading
' Participant.Member. Five subreports read the participant's most recent blood work and
' anthropometric contact, its certification, and the risk factor references and food instrument
' print list passed in. Each subreport is given a name, data and mapping, then added to the
' collection created just before them.
Option Strict On
Option Explicit On

Imports WIC.Reporting
Imports WIC.Participant
Imports WIC.FoodInstruments

Public Class VOCDocumentReportDefinition
    Inherits TTXReportDefinition
    ''' <summary>
    ''' Fixed once per application domain; resolves to the Reports folder one level above the base
    ''' directory.
    ''' </summary>
    Private Shared ReadOnly ReportName As String = New Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\VocDocument.rpt").ToString
    ''' <summary>
    ''' Participant must not be Nothing, since its Member, BloodworkItems, AnthropContacts and
    ''' Certification are all read here.
    ''' </summary>
    Public Sub New(ByVal Participant As Participant, ByVal riskFactorReferences As RiskFactorReferences, _
    ByVal reportParameters() As IReportParameter, ByVal foodInstrumentPrintListItems As FoodInstrumentPrintListItems)
        MyBase.Name = ""   'Turns off title
        MyBase.ReportPath = ReportName
        MyBase.Parameters = reportParameters
        MyBase.Data = Participant.Member 'same object name from object model
        MyBase.TTXTableMapping = New VOCDocumentReportMapping()

        MyBase.SubReportDefinitions = New SubReportDefinitions()

        Dim subreportBloodwork As New SubReportDefinition
        subreportBloodwork.SubReportName = "VOCDocBW"
        Dim bwHeightWeightDataSource As New Bloodwork

        ' MostRecent is called twice, once to test and once to assign; when it returns Nothing,
        ' the VOCDocBW subreport is still added, with Data never assigned.
        If Not (Participant.BloodworkItems.MostRecent() Is Nothing) Then
            subreportBloodwork.Data = Participant.BloodworkItems.MostRecent()
        End If

        subreportBloodwork.TTXTableMapping = New BloodWorkSubReportMapping
        MyBase.SubReportDefinitions.Add(subreportBloodwork)

        Dim subreportHeightWeight As New SubReportDefinition
        subreportHeightWeight.SubReportName = "VOCDocAnthrop"
        ' Unlike the blood work case, this result is assigned without a Nothing check.
        subreportHeightWeight.Data = Participant.AnthropContacts.GetRecentAnthropcontact()
        subreportHeightWeight.TTXTableMapping = New HeightWeightSubReportMapping
        MyBase.SubReportDefinitions.Add(subreportHeightWeight)

        Dim subreportRiskFactor As New SubReportDefinition
        subreportRiskFactor.SubReportName = "VOCDocRiskFactor"
        subreportRiskFactor.Data = riskFactorReferences
        subreportRiskFactor.TTXTableMapping = New RiskFactorSubReportMapping
        MyBase.SubReportDefinitions.Add(subreportRiskFactor)

        Dim subreportCertification As New SubReportDefinition
        subreportCertification.SubReportName = "VOCDocCert"
        subreportCertification.Data = Participant.Certification
        subreportCertification.TTXTableMapping = New CertificationSubReportMapping
        MyBase.SubReportDefinitions.Add(subreportCertification)

        Dim subreportFoodInstrument As New SubReportDefinition
        subreportFoodInstrument.SubReportName = "VOCDocFoodInst"
        subreportFoodInstrument.Data = foodInstrumentPrintListItems
        subreportFoodInstrument.TTXTableMapping = New FoodInstrumentSubReportMapping
        MyBase.SubReportDefinitions.Add(subreportFoodInstrument)
    End Sub

End Class
