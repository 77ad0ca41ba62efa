Imports WIC.Reporting

''' <summary>
''' The ParticipantHighRiskReportDefinition Report definition.
''' </summary>
Public Class ParticipantHighRiskReportDefinition
    Inherits TTXReportDefinition

#Region " Contants "

    ''' <summary>
    ''' The report Name
    ''' </summary>
    Private Shared ReadOnly ReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\ParticipantHighRisk.rpt"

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
    Public Sub New(ByVal data As WIC.Participant.ParticipantHighRiskListItems, ByVal reportParameters() As IReportParameter)
        ' Lists high-risk participants for the criteria the user picked.
        MyBase.New()

        Me.Name = "Participant High Risk Report"

        ' The path is resolved once per process to the Reports folder one level above the base
        ' directory.
        Me.ReportPath = ParticipantHighRiskReportDefinition.ReportName

        ' The caller's parameters are passed through unchanged.
        Me.Parameters = reportParameters

        Me.Data = data

        ' Each definition creates its own mapping for the high-risk list.
        Me.TTXTableMapping = New ParticipantHighRiskReportMapping

    End Sub

#End Region

End Class
