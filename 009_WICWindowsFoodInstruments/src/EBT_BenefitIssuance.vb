' Defines the benefit issuance report. The constructor only names it, points it at its .rpt file
' and hands over the typed dataset as data, with no parameters or mapping set.
#Region " Imports "


Imports Wic.Common
Imports Wic.Reporting
Imports Wic.Participant
Imports Wic.Vendor
Imports Wic.FoodInstruments

#End Region

Public Class EBT_BenefitIssuance
    Inherits TTXReportDefinition

#Region " Class Member Declarations "

    Private Shared ReportParameters As IReportParameter()

    Private Shared ReadOnly ReportName As String = String.Concat(AppDomain.CurrentDomain.BaseDirectory, "..\Reports\EBT_BenefitIssuance.rpt")

#End Region

#Region " Class Methods "

    Public Sub New(ByVal data As dsBenefitIssuanceReport)

        Me.Name = "EBT Benefit Issuance"

        Me.ReportPath = ReportName

        Me.Data = data
    End Sub

#End Region

End Class
