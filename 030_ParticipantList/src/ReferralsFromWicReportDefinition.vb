' Sets up the referrals-from-WIC report: its name, report file, the caller's parameters and
' referral items, and the field mapping for its TTX table.
Imports WIC.Participant
Imports WIC.Reporting

Public Class ReferralsFromWicReportDefinition
    Inherits TTXReportDefinition

#Region " Constant Definitions "

    Private Shared DefaultReportParameters() As IReportParameter
    ''' <summary>
    ''' Resolved once, from the application base directory up one folder into Reports.
    ''' </summary>
    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\ReferralsFromWic.rpt"

#End Region


#Region " Constructors "

    Public Sub New( _
        ByVal referralListItems As WicReferralListItems, _
        ByVal reportParameters() As IReportParameter)


        Me.Name = "Referrals From Wic Report"
        Me.ReportPath = ReportName
        Me.Parameters = reportParameters
        Me.Data = referralListItems
        Me.TTXTableMapping = New ReferralsFromWicReportMapping()
    End Sub

#End Region

End Class
