Imports WIC.Participant
Imports WIC.Reporting

Public Class XferHistoryReportDefinition
    Inherits TTXReportDefinition

#Region " Constant Definitions "

    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\ParticipantTransferHistory.rpt"
    ''' <summary>
    ''' Shared ReadOnly values are built once, on first use of this class. The start date and
    ''' heading stay fixed for later reports: first use at 09:00 gives 09:00 the previous day.
    ''' </summary>
    Private Shared ReadOnly ReportParameters() As IReportParameter = { _
        New ReportParameter("parReportName", "Participant Transfer History Report"), _
        New ReportParameter("parReportStartDate", Date.Now.Subtract(New TimeSpan(1, 0, 0, 0))), _
        New ReportParameter("parReportHeading", WIC.LocalCache.BusinessRules.GetReportHeading()) _
        }

#End Region

#Region " Constructors "

    Public Sub New(ByVal transferHistoryItems As XferHistoryListItems)
        ' Every instance shares the same parameter array.
        MyBase.New("Participant Transfer History", ReportName, ReportParameters, transferHistoryItems)
        Me.TTXTableMapping = New XferHistoryReportMapping
    End Sub

#End Region

End Class
