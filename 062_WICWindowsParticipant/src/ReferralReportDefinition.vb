Imports WIC.Reporting

''' <summary>
''' The Referrals From WIC to Outside Agency Report definition. 
''' </summary>
Public Class ReferralReportDefinition
    Inherits TTXReportDefinition

#Region " Contants "

    ''' <summary>
    ''' The report Name
    ''' </summary>
    Private Shared ReadOnly ReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\ReferralReport.rpt"
    ''' <summary>
    ''' Layout used in central administrative site mode.
    ''' </summary>
    Private Shared ReadOnly ReportNameCAS As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\ReferralReportCAS.rpt"
    ''' <summary>
    ''' Layout used in state office mode.
    ''' </summary>
    Private Shared ReadOnly ReportNameSTATE As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\ReferralReportSTATE.rpt"

    ''' <summary>
    ''' The report parameters
    ''' </summary>
    Private Shared ReportParameters() As IReportParameter

#End Region

#Region "Property Overrideds"

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Used to display a Referrals from WIC to Outside Agencies Report. The Referrals From WIC 
    ''' to Outside Agencies report will be displayed based upon the criteria selected from the user.
    ''' </summary>
    Public Sub New(ByVal data As WIC.Participant.ReferralContactReportListItems, ByVal reportParameters() As IReportParameter, ByVal Mode As ApplicationMode)
        ' Mode picks only the report file. The title, parameters, data and mapping are the
        ' same in every mode.
        MyBase.New()

        Me.Name = "Referrals from WIC to Outside Agencies"

        ' amCentralAdministrativeSite and amStateOffice each get their own file. Every other
        ' mode uses ReferralReport.rpt.
        If Mode = ApplicationMode.amCentralAdministrativeSite Then
            Me.ReportPath = ReferralReportDefinition.ReportNameCAS
        ElseIf Mode = ApplicationMode.amStateOffice Then
            Me.ReportPath = ReferralReportDefinition.ReportNameSTATE
        Else
            Me.ReportPath = ReferralReportDefinition.ReportName
        End If

        Me.Parameters = reportParameters

        Me.Data = data

        ' One mapping serves all three layouts, so their tables must stay compatible with it.
        Me.TTXTableMapping = New ReferralReportMapping

    End Sub

#End Region

End Class
