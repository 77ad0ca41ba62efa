' Builds the actual enrollment versus caseload assigned report and its AECA-StateTotals subreport
' from one set of list items. Two separate instances of the same mapping type are created so that
' each can carry its own table name. The main report uses ActualEnrollmentVsCaseloadAssigned and
' the subreport uses ActualEnrollmentVsCaseloadAssigned_TTX.
Imports WIC.Reporting
Imports WIC.Reporting.TTXTableMapping
Imports WIC.CaseloadMgmt
Public Class EnrolledVsCaseloadAssignedReportDefintion
    Inherits WIC.Reporting.TTXReportDefinition

    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\rptActualEnrollmentVsCaseloadAssignedReport.rpt"


    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <param name="actualEnrollmentVsCaseloadAssignedListItems">The actual enrollment versus caseload assigned list </param>
    ''' <param name="reportParameters">Report parameters</param>
    Public Sub New(ByVal actualEnrollmentVsCaseloadAssignedListItems As WIC.CaseloadMgmt.ActualEnrollmentVsCaseloadAssignedListItems, _
                   ByVal reportParameters() As WIC.Reporting.IReportParameter)

        Me.Name = "Actual Enrollment Versus Caseload Assigned"
        Me.ReportPath = ReportName
        Me.Parameters = reportParameters
        Me.Data = actualEnrollmentVsCaseloadAssignedListItems

        ' The variable is typed as the base mapping class, which is enough to reach TTXTableName.
        Dim ttxReportMapping As WIC.Reporting.TTXTableMapping = New EnrolledVsCaseloadAssignedReportMapping()
        ttxReportMapping.TTXTableName = "ActualEnrollmentVsCaseloadAssigned"
        Me.TTXTableMapping = ttxReportMapping

        Me.SubReportDefinitions = New WIC.Reporting.SubReportDefinitions()

        Dim subReportDefinition As New WIC.Reporting.SubReportDefinition()
        subReportDefinition.SubReportName = "AECA-StateTotals"
        subReportDefinition.Data = actualEnrollmentVsCaseloadAssignedListItems
        ' Sharing the first instance would make both parts use the same table name, since the
        ' mapping is a class and renaming one reference would rename the other.
        Dim subttxReportMapping As WIC.Reporting.TTXTableMapping = New EnrolledVsCaseloadAssignedReportMapping()
        subttxReportMapping.TTXTableName = "ActualEnrollmentVsCaseloadAssigned_TTX"
        subReportDefinition.TTXTableMapping = subttxReportMapping

        Me.SubReportDefinitions.Add(subReportDefinition)

    End Sub

End Class
