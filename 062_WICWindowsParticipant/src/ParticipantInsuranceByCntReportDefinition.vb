Imports WIC.Reporting

''' <summary>
''' The Participant Insurance By Type Report definition. 
''' </summary>
Public Class ParticipantInsuranceByCntReportDefinition
    Inherits TTXReportDefinition

#Region " Contants "

    ''' <summary>
    ''' The report Name
    ''' </summary>
    Private Shared ReadOnly ReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\ParticipantInsuranceByCnt.rpt"

    ''' <summary>
    ''' The report parameters
    ''' </summary>
    Private Shared ReportParameters() As IReportParameter

#End Region

#Region "Property Overrideds"

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Used to display a Participant Insurance by Count Report. The Insurance by count report
    ''' will be displayed based upon the criteria selected from the user.
    ''' </summary>
    Public Sub New(ByVal data As WIC.Participant.ParticipantInsuranceListItems, ByVal reportParameters() As IReportParameter)
        ' The main report and its insurance type subreport read the same data object, each
        ' through its own mapping.
        MyBase.New()

        Me.Name = "Participant Insurance Type Report"

        ' The path is fixed when the type is first used.
        Me.ReportPath = ParticipantInsuranceByCntReportDefinition.ReportName

        Me.Parameters = reportParameters

        Me.Data = data

        Me.TTXTableMapping = New ParticipantInsuranceByCntReportMapping

        ' A new list, so this definition holds only the one subreport added below.
        Me.SubReportDefinitions = New WIC.Reporting.SubReportDefinitions

        Dim ParticipantInsuranceByTypeSubReportDef As New WIC.Reporting.SubReportDefinition

        ' The subreport is matched by name, so this string is tied to the subreport named in
        ' the report file.
        ParticipantInsuranceByTypeSubReportDef.SubReportName = "ParticipantInsuranceType"

        ParticipantInsuranceByTypeSubReportDef.Data = data

        ' The subreport uses the by-type mapping, while the main report uses the by-count
        ' mapping.
        ParticipantInsuranceByTypeSubReportDef.TTXTableMapping = New ParticipantInsurancebyTypeReportMapping

        Me.SubReportDefinitions.Add(ParticipantInsuranceByTypeSubReportDef)

    End Sub

#End Region

End Class
