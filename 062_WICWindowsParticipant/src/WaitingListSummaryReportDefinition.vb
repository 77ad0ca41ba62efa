' Builds the waiting list summary report definition and attaches one sub-report named
' WaitingPriority. The main report and the sub-report are bound to the same priority list object,
' and each reads it through its own table mapping.
Imports WIC.Reporting
Imports WIC.Participant

''' <summary>
''' Contains information on how a report is displayed
''' </summary>
''' <remarks></remarks>
Public Class WaitingListSummaryReportDefinition
    Inherits TTXReportDefinition


#Region " Private Methods "
    Private Shared ReadOnly ReportName As String = System.AppDomain.CurrentDomain.BaseDirectory + "..\Reports\WaitingListSummary.rpt"
    Private Shared ReportParameters As WIC.Reporting.IReportParameter()
#End Region


#Region " Public Methods "
    Public Sub New(ByVal data As WaitingPriorityListItems, ByVal reportParameters As IReportParameter())
        MyBase.New()
        Me.Name = "Waiting List Summary"
        Me.ReportPath = ReportName
        Me.Parameters = reportParameters
        Me.Data = data
        Me.TTXTableMapping = New WaitingListSummaryReportMapping
        ' Each instance gets its own new sub-report collection before the one sub-report below is
        ' added to it.
        Me.SubReportDefinitions = New WIC.Reporting.SubReportDefinitions

        Dim rd As New SubReportDefinition
        rd.SubReportName = "WaitingPriority"
        rd.Data = data
        rd.TTXTableMapping = New WaitingPrioritySubReportMapping
        Me.SubReportDefinitions.Add(rd)
    End Sub
#End Region


End Class
