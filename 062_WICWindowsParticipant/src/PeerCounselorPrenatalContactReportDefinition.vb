Imports WIC.Reporting

''' <summary>
''' The PeerCounselorPrenatalContactReportDefinition Report definition.
''' </summary>
Public Class PeerCounselorPrenatalContactReportDefinition
    Inherits TTXReportDefinition

#Region " Contants "

    ''' <summary>
    ''' The report Name
    ''' </summary>
    Private Shared ReadOnly ReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\PeerCounselorPrenatalContact.rpt"

    ''' <summary>
    ''' The report parameters
    ''' </summary>
    Private Shared ReportParameters() As IReportParameter

#End Region

#Region "Property Overrideds"

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Used to display a Prenatal Women Peer Counselor Referrals Report. The PeerCounselorPrenatalContact report
    ''' will be displayed based upon the criteria selected from the user.
    ''' </summary>
    Public Sub New(ByVal data As WIC.Breastfeeding.PeerCounselorReferrals, ByVal reportParameters() As IReportParameter)
        ' Lists peer counselor referrals for prenatal women. The data type is the same one the
        ' PWPC referrals definition takes.
        MyBase.New()

        Me.Name = "Prenatal Women Peer Counselor Referrals Report"

        ' The file path is set once per process from the base directory.
        Me.ReportPath = PeerCounselorPrenatalContactReportDefinition.ReportName

        ' The caller's parameters are passed through without defaults.
        Me.Parameters = reportParameters

        Me.Data = data

        ' This mapping is specific to the prenatal contact report, separate from the PWPC
        ' referrals mapping.
        Me.TTXTableMapping = New PeerCounselorPrenatalContactReportMapping

    End Sub

#End Region

End Class
