Imports WIC.Reporting

#Region " WaitingListActivation Notice Report "

Public Class WaitingListActivationNoticeReportDefinition
    Inherits TTXReportDefinition

#Region " Constants "

    ''' <summary>
    ''' The report Name
    ''' </summary>
    Private Shared ReadOnly ReportName As String

    ''' <summary>
    ''' The report parameters
    ''' </summary>
    Private Shared ReportParameters() As IReportParameter

#End Region

#Region " Public Methods "

    Shared Sub New()
        Dim Basedirectory As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        ' Resolves once per process to ParticipantReferralList.rpt in the Reports folder one
        ' level above the base directory.
        WaitingListActivationNoticeReportDefinition.ReportName = Basedirectory.Append("..\Reports\ParticipantReferralList.rpt").ToString
    End Sub
    ''' <summary>
    ''' Used to display a WaitingList Activation List Report for the criteria selected from the user.
    ''' </summary>
    Public Sub New(ByVal waitingListActivationListItems As WIC.Participant.WaitingListActivationListItems, ByVal reportParameters() As IReportParameter, ByVal isSpanish As Boolean)
        ' Lists waiting list activations for the criteria the user picked.
        MyBase.New()

        Me.Name = "WaitingList Activation List"

        Me.ReportPath = WaitingListActivationNoticeReportDefinition.ReportName

        ' The caller's parameter array is assigned as given.
        Me.Parameters = reportParameters

        Me.Data = waitingListActivationListItems

        ' A fresh mapping per definition ties the activation list items to the report's
        ' tables.
        Me.TTXTableMapping = New WaitingListActivationNoticeReportMapping

    End Sub
#End Region

End Class

#End Region
