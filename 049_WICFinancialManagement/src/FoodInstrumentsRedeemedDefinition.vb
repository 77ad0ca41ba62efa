Imports WIC.Reporting

Public Class FoodInstrumentsRedeemedDefinition

    Inherits WIC.Reporting.TTXReportDefinition

    Shared ReadOnly ReportName As String

    Shared ReadOnly ReportParameters() As IReportParameter


    Shared Sub New()
        Dim pathBuilder As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory())
        ReportName = pathBuilder.Append("..\Reports\FoodInstrumentRedeemed.rpt").ToString()
        ' Because the constructor parameter shares this name (VB ignores case), the constructor
        ' uses the caller's array, not this default.
        ReportParameters = New IReportParameter() {New ReportParameter("parReportName", "Food Instruments Redeemed")}

    End Sub

#Region " Constructor "

    Public Sub New(ByVal FoodInstrumentsRedeemeds As FoodInstrumentsRedeemeds, _
                   ByVal reportParameters As IReportParameter())

        Me.Name = "Food Instruments Redeemed"
        Me.ReportPath = ReportName
        Me.Parameters = reportParameters
        Me.Data = FoodInstrumentsRedeemeds
        ' A new mapping instance is created per definition, alongside the collection set as data.
        Me.TTXTableMapping = New FoodInstrumentsRedeemedMappings()

    End Sub

#End Region

End Class
