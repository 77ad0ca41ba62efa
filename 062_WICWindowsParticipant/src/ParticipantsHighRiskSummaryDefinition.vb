Imports WIC.Reporting

''' <summary>
''' The ParticipantsHighRiskSummaryDefinition Report definition.
''' </summary>
Public Class ParticipantsHighRiskSummaryDefinition
    Inherits TTXReportDefinition

#Region " Contants "

    ''' <summary>
    ''' The report Name
    ''' </summary>
    Private Shared ReadOnly ReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\HighRiskParticipantsSummaryReport.rpt"

    ''' <summary>
    ''' The report parameters
    ''' </summary>
    Private Shared ReportParameters() As IReportParameter

#End Region

#Region "Property Overrideds"

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Used to display a Participant High Risk Report. The High Risk report
    ''' will be displayed based upon the criteria selected from the user.
    ''' </summary>
    Public Sub New(ByVal data As WIC.Participant.ParticipantsHighRiskSummaryItems, ByVal reportParameters() As IReportParameter)
        ' Summary of high-risk participants. It carries the same title as the detailed
        ' high-risk report, but a different file and mapping.
        MyBase.New()

        Me.Name = "Participant High Risk Report"

        ' Resolved once per process under the Reports folder one level above the base
        ' directory.
        Me.ReportPath = ParticipantsHighRiskSummaryDefinition.ReportName

        ' Parameter values come from the caller unchanged.
        Me.Parameters = reportParameters

        Me.Data = data

        ' The summary items use their own mapping, not the detailed report's.
        Me.TTXTableMapping = New ParticipantsHighRiskSummaryMapping

    End Sub

#End Region

End Class
