Imports WIC.Reporting
''' <summary>
''' The Pending Termination Notice Address Labels Report definition.
''' </summary>
Public Class PendingTerminationNoticeAddressLabelReportDefinition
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
    ''' Runs once per process, before the first instance is built, and fixes the labels file
    ''' path.
    ''' </summary>
    Shared Sub New()
        Dim BaseDirectory As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        ' With a base directory ending in bin\, this points to the labels report in the
        ' Reports folder beside bin.
        PendingTerminationNoticeAddressLabelReportDefinition.ReportName = BaseDirectory.Append("..\Reports\PendingTerminationNoticeAddressLabelReport.rpt").ToString

        PendingTerminationNoticeAddressLabelReportDefinition.ReportParameters = New IReportParameter() _
          {New ReportParameter("parReportName", "Non-Participation Reminder Letter Report")}
    End Sub

    ''' <summary>
    ''' Used to display the Pending Termination Notice address labels. The labels
    ''' will be displayed based upon the criteria selected from the user.
    ''' </summary>
    Public Sub New(ByVal pendingTerminationNoticeListItems As WIC.Participant.PendingTerminationNoticeListItems, ByVal reportParameters() As IReportParameter)
        ' Takes the same list type as the pending termination notice definition, so one
        ' selection can print both notices and labels.
        MyBase.New()

        Me.Name = "Non-Participation Reminder Letter Report"

        Me.ReportPath = PendingTerminationNoticeAddressLabelReportDefinition.ReportName

        ' The caller's parameter array is assigned as given.
        Me.Parameters = reportParameters

        Me.Data = pendingTerminationNoticeListItems

        ' A labels-specific mapping, separate from the notice mapping.
        Me.TTXTableMapping = New PendingTerminationNoticeAddressLabelReportMapping

    End Sub

#End Region

End Class
