' Pairs the caller's contact referral items and parameters with a fixed .rpt file and a mapping
' object for the report's table, giving the peer counselor contacts report.
Imports WIC.Reporting
Imports WIC.Reporting.TTXTableMapping
Imports WIC.Breastfeeding

Public Class BFPeerCounselorContactsReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition

    ''' <summary>
    ''' Fixed at type load from the base directory, so every instance points at the same file.
    ''' </summary>
    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\rptBFPeerCounselorContactsReport.rpt"

    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <param name="bfContactReferralListItems">The Breastfeeding contact referral list </param>
    ''' <param name="reportParameters">Report parameters</param>
    Public Sub New(ByVal bfContactReferralListItems As WIC.Breastfeeding.BFContactReferralListItems, _
                   ByVal reportParameters() As WIC.Reporting.IReportParameter)

        Me.Name = "Counselor Contacts Report"

        Me.ReportPath = ReportName
        Me.Parameters = reportParameters
        Me.Data = bfContactReferralListItems
        Me.TTXTableMapping = New BFPeerCounselorContactsReportMapping()

    End Sub

End Class
