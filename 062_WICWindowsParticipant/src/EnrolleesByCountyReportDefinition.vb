Imports WIC.Reporting

''' <summary>
''' The Enrollees By County Report definition. 
''' </summary>
Public Class EnrolleesByCountyReportDefinition
    Inherits TTXReportDefinition

#Region " Contants "

    ''' <summary>
    ''' The report Name
    ''' </summary>
    Private Shared ReadOnly ReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\EnrolleesByCounty.rpt"

    ''' <summary>
    ''' The report parameters
    ''' </summary>
    Private Shared ReportParameters() As IReportParameter

#End Region

#Region "Property Overrideds"

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Used to display a Enrollees By County Report. The Enrollees By County report
    ''' will be displayed based upon the criteria selected from the user.
    ''' </summary>
    Public Sub New(ByVal data As WIC.Participant.EnrolleesListItems, ByVal reportParameters() As IReportParameter)
        ' The Enrollees By County list goes to the report through the mapping assigned last.
        MyBase.New()

        Me.Name = "Enrollees by County/Municipality"

        ' The path is built when the type is first used and stays the same for the life of the
        ' process.
        Me.ReportPath = EnrolleesByCountyReportDefinition.ReportName

        ' The caller supplies the parameter values picked on screen; this class adds none of
        ' its own.
        Me.Parameters = reportParameters

        Me.Data = data

        ' Each definition gets its own mapping object, so two open reports never share one.
        Me.TTXTableMapping = New EnrolleesByCountyReportMapping

    End Sub

#End Region

End Class
