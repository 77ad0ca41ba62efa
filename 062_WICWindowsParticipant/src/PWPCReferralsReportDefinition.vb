Imports WIC.Reporting
''' <summary>
''' The Prenatal Women Peer Counselor Referrals Report definition.
''' </summary>
Public Class PWPCReferralsReportDefinition
    Inherits TTXReportDefinition

    ''' <summary>
    ''' The report Name
    ''' </summary>
    Private Shared ReadOnly ReportName As String
    'added for TFS Ecr #8005
    ''' <summary>
    ''' The Address Lable report Name 5160
    ''' </summary>
    Private Shared ReadOnly ReportName5160 As String
    ''' <summary>
    ''' The Address Lable report Name 5163
    ''' </summary>
    Private Shared ReadOnly ReportName5163 As String
    ''' <summary>
    ''' The report parameters
    ''' </summary>
    Private Shared ReportParameters() As IReportParameter

#Region " Public Methods "

    ''' <summary>
    ''' The full report path is built by concatenation and the two label paths by separate
    ''' builders. All three are fixed once per process.
    ''' </summary>
    Shared Sub New()
        PWPCReferralsReportDefinition.ReportName = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\PWPCReferralContacts.rpt"
        'added for TFS Ecr #8005
        Dim BaseDirectory As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        PWPCReferralsReportDefinition.ReportName5160 = BaseDirectory.Append("..\Reports\PWPCReferralContacts_5160.rpt").ToString
        Dim BaseDirectory2 As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        PWPCReferralsReportDefinition.ReportName5163 = BaseDirectory2.Append("..\Reports\PWPCReferralContacts_5163.rpt").ToString

    End Sub
    ''' <summary>
    ''' Used to display a Prenatal Women Peer Counselor Referrals Report. The PWPCReferrals report
    ''' will be displayed based upon the criteria selected from the user.
    ''' </summary>
    Public Sub New(ByVal data As WIC.Breastfeeding.PeerCounselorReferrals, ByVal reportParameters() As IReportParameter, Optional ByVal printLabels As Boolean = False, Optional ByVal labelType As WIC.Common.AddressLabelSettings.lteLabelTypeEnumType = WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery5160)
        ' printLabels defaults to False, which gives the full report. labelType matters only
        ' when printLabels is True, and it defaults to Avery5160.
        MyBase.New()

        If printLabels Then
            Me.Name = "Prenatal Women Peer Counselor Referrals Address Labels"
            Dim LReportName As String

            'added for TFS Ecr #8005
            Select Case labelType
                ' ImageWriter3110 shares the 5160 file, because this report has no ImageWriter
                ' layout of its own.
                Case WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.ImageWriter3110
                    LReportName = PWPCReferralsReportDefinition.ReportName5160
                Case WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery5160
                    LReportName = PWPCReferralsReportDefinition.ReportName5160
                Case WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery5163
                    LReportName = PWPCReferralsReportDefinition.ReportName5163
                ' Any other label type throws before Parameters, Data or the mapping are set.
                Case Else
                    Throw New System.Exception("Invalid Label Type.")
            End Select
            Me.ReportPath = LReportName

            Me.Parameters = reportParameters

            Me.Data = data

            ' Labels reuse the full report's mapping type but add no subreport.
            Me.TTXTableMapping = New PWPCReferralsReportMapping
        Else
            Me.Name = "Prenatal Women Peer Counselor Referrals Report"

            Me.ReportPath = PWPCReferralsReportDefinition.ReportName

            Me.Parameters = reportParameters

            Me.Data = data

            Me.TTXTableMapping = New PWPCReferralsReportMapping

            ' Only the full report carries a subreport. A new list holds just the details
            ' subreport added below.
            Me.SubReportDefinitions = New WIC.Reporting.SubReportDefinitions

            Dim PWPCReferralsReportDef As New WIC.Reporting.SubReportDefinition

            ' The subreport is matched by this name, and it reads the same data as the main
            ' report.
            PWPCReferralsReportDef.SubReportName = "PWPCReferralContactsDetails"

            PWPCReferralsReportDef.Data = data

            ' The subreport gets its own mapping instance of the same type as the main
            ' report's.
            PWPCReferralsReportDef.TTXTableMapping = New PWPCReferralsReportMapping

            Me.SubReportDefinitions.Add(PWPCReferralsReportDef)
        End If
    End Sub

#End Region

End Class
