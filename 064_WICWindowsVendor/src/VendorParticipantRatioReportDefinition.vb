' Configures a participant ratio report in either detail or summary form; both forms share the
' same data type and table mapping, and only the name and the .rpt path depend on the flag.
Imports Wic.Reporting

Public Class VendorParticipantRatioReportDefinition
    Inherits TTXReportDefinition
#Region "Report Constants"

    ''' <summary>
    ''' Set by an inline shared initializer, which still runs once before first use; for example,
    ''' C:\App\bin\ yields C:\App\bin\..\Reports\VendorParticipantRatioDetail.rpt.
    ''' </summary>
    Shared ReadOnly ReportByDetails As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\VendorParticipantRatioDetail.rpt"

    Shared ReadOnly ReportBySummary As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\VendorParticipantRatioSummary.rpt"

#End Region

#Region "Constructor"

    Public Sub New(ByVal VendorParticipantRatios As WIC.Vendor.VendorParticipantRatios, ByVal reportParameters As IReportParameter(), ByVal isByDetails As Boolean)
        ' True selects the detail layout and false the summary layout; the title always matches
        ' the chosen file.
        If isByDetails Then
            MyBase.Name = "Vendor Participant Ratio Details"
            MyBase.ReportPath = ReportByDetails
        Else
            MyBase.Name = "Vendor Participant Ratio Summary"
            MyBase.ReportPath = ReportBySummary
        End If
        MyBase.Parameters = reportParameters
        MyBase.Data = VendorParticipantRatios
        MyBase.TTXTableMapping = New VendorParticipantRatioReportMapping
    End Sub

#End Region

End Class
