Imports WIC.Reporting

''' <summary>
''' The Ineligibility Report definition. 
''' </summary>
Public Class IneligibilityReportDefinition
    Inherits TTXReportDefinition

#Region " Constants "

    ''' <summary>
    ''' The report Name
    ''' </summary>
    Private Shared ReadOnly ReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\Ineligibility.rpt"

    ''' <summary>
    ''' The report parameters
    ''' </summary>
    Private Shared ReportParameters() As IReportParameter

#End Region

#Region " Property Overrideds "

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Used to display a Ineligibility Report. The Ineligibility report
    ''' will be displayed based upon the criteria selected from the user.
    ''' </summary>
    Public Sub New(ByVal data As WIC.Participant.IneligibleMemberListItems, ByVal reportParameters() As IReportParameter)
        ' Lists ineligible members for the criteria the user picked.
        MyBase.New()

        Me.Name = "Ineligibility Report"

        ' Resolved against the application's base directory, then up one level into the
        ' Reports folder.
        Me.ReportPath = IneligibilityReportDefinition.ReportName

        ' Parameter values come straight from the caller, unchanged.
        Me.Parameters = reportParameters

        Me.Data = data

        ' A fresh mapping per definition links the member list to the report's tables.
        Me.TTXTableMapping = New IneligibilityReportMapping

    End Sub

#End Region

End Class
