Imports WIC.Reporting

''' <summary>
''' The Non-Participation Reminder Letter Address Labels Report definition. 
''' </summary>
Public Class NonParticipationAddressLabelsReportDefinition
    Inherits TTXReportDefinition

#Region " Contants "

    ''' <summary>
    ''' The report Name
    ''' </summary>
    Private Shared ReadOnly ReportName As String

    ''' <summary>
    ''' The report parameters
    ''' </summary>
    Private Shared ReadOnly ReportParameters() As IReportParameter

#End Region

#Region "Property Overrideds"

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Runs once, before the type is first used, and fixes the labels file path for the rest of
    ''' the process.
    ''' </summary>
    Shared Sub New()
        Dim BaseDirectory As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        ' With a base directory ending in bin\, this resolves to the labels report in the
        ' Reports folder beside bin.
        NonParticipationAddressLabelsReportDefinition.ReportName = BaseDirectory.Append("..\Reports\NonParticipationReminderAddressLabelReport.rpt").ToString
        ReportParameters = New IReportParameter() _
        {New ReportParameter("parReportName", "Non-Participation Reminder Letter Report")}
    End Sub

    ''' <summary>
    ''' Used to display a Non-Participation Reminder Letter Report. The Non-Participation Reminder Letter report labels
    ''' will be displayed based upon the criteria selected from the user.
    ''' </summary>
    Public Sub New(ByVal nonParticipationRemainderNoticeListItems As WIC.Participant.NonParticipationRemainderNoticeListItems, ByVal reportParameters() As IReportParameter)
        ' Takes the same list type as the reminder letter definition, so one selection of
        ' clients can print both letters and their labels.
        MyBase.New()

        Me.Name = "Non-Participation Reminder Letter Report"

        Me.ReportPath = NonParticipationAddressLabelsReportDefinition.ReportName

        ' The caller's parameters are assigned as given.
        Me.Parameters = reportParameters

        Me.Data = nonParticipationRemainderNoticeListItems

        ' A labels-specific mapping, separate from the one the letter definition uses.
        Me.TTXTableMapping = New NonParticipationAddressLabelsReportMapping

    End Sub

#End Region

End Class
