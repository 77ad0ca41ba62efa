Imports WIC.Participant
Imports WIC.Reporting

Public Class XferHistoryReportDefinition
    Inherits TTXReportDefinition

#Region " Constant Definitions "

    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\ParticipantTransferHistory.rpt"
    ''' <summary>
    ''' Built again for each report, so the start date is a day before the report is made: a
    ''' report at 09:00 gives 09:00 the previous day.
    ''' </summary>
    Private Shared ReadOnly Property ReportParameters() As IReportParameter()
        Get
            Return New IReportParameter() { _
                New ReportParameter("parReportName", "Participant Transfer History Report"), _
                New ReportParameter("parReportStartDate", Date.Now.Subtract(New TimeSpan(1, 0, 0, 0))), _
                New ReportParameter("parReportHeading", WIC.LocalCache.BusinessRules.GetReportHeading()) _
                }
        End Get
    End Property

#End Region

#Region " Constructors "

    Public Sub New(ByVal transferHistoryItems As XferHistoryListItems)
        ' Every instance gets its own parameter array.
        MyBase.New("Participant Transfer History", ReportName, ReportParameters, transferHistoryItems)
        Me.TTXTableMapping = New XferHistoryReportMapping
    End Sub

#End Region

End Class
