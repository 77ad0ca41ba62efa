Imports WIC.Reporting

''' <summary>
''' The ParticipantReferralListReportDefinition Report definition.
''' </summary>
Public Class ParticipantReferralListReportDefinition
    Inherits TTXReportDefinition

#Region " Contants "

    ''' <summary>
    ''' The report Name
    ''' </summary>
    Private Shared ReadOnly ReportName As String
    ''' <summary>
    ''' The report parameters
    ''' </summary>
    Private Shared ReportParameters() As IReportParameter

#End Region

#Region "Property Overrideds"

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Runs once, before the type is first used. The path is built from the base directory plus
    ''' one level up into Reports.
    ''' </summary>
    Shared Sub New()
        Dim BaseDirectory As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        ParticipantReferralListReportDefinition.ReportName = BaseDirectory.Append("..\Reports\ParticipantReferral.rpt").ToString
    End Sub

    ''' <summary>
    ''' Used to display a Participant Referral List Items. The ParticipantReferralListReportDefinition
    ''' will be displayed based upon the criteria selected from the user.
    ''' </summary>
    Public Sub New(ByVal ReferralContactListItems As WIC.Participant.ReferralContactListItems, ByVal reportParameters() As IReportParameter)
        ' Prints the referral contact list chosen by the user.
        MyBase.New()

        Me.Name = "Participant Referral List"

        Me.ReportPath = ParticipantReferralListReportDefinition.ReportName

        ' The caller's parameters are assigned as given.
        Me.Parameters = reportParameters

        ' The referral contact items are the only data; no subreports are added.
        Me.Data = ReferralContactListItems

        ' A fresh mapping per definition.
        Me.TTXTableMapping = New ParticipantReferralListReportMapping

    End Sub

#End Region

End Class
