Imports WIC.Reporting

''' <summary>
''' The How Client Heard Report definition. 
''' </summary>
Public Class HowClientHeardReportDefinition
    Inherits TTXReportDefinition

#Region " Contants "

    ''' <summary>
    ''' The report Name
    ''' </summary>
    Private Shared ReadOnly ReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\HowClientHeard.rpt"

    ''' <summary>
    ''' The report parameters
    ''' </summary>
    Private Shared ReportParameters() As IReportParameter

#End Region

#Region "Property Overrideds"

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Used to display a How Client Heard Report. The How Client Heard report
    ''' will be displayed based upon the criteria selected from the user.
    ''' </summary>
    Public Sub New(ByVal data As WIC.Participant.ReferringAgencyListItems, ByVal reportParameters() As IReportParameter)
        ' Lists the agencies that sent clients to the program, using the criteria the user
        ' picked.
        MyBase.New()

        Me.Name = "How Clients Heard About WIC"

        ' Resolved once per process against the base directory, one level up, in the Reports
        ' folder.
        Me.ReportPath = HowClientHeardReportDefinition.ReportName

        ' The caller's parameter array is assigned as given, with no defaults added.
        Me.Parameters = reportParameters

        Me.Data = data

        ' A new mapping for every definition ties the referring agency list to the report's
        ' tables.
        Me.TTXTableMapping = New HowClientHeardReportDefinitionMapping

    End Sub

#End Region

End Class
