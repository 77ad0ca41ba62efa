' Defines the report on large numbers of food instruments redeemed outside their area, fixing the
' LargeNbrFIRdmdOutsideArea.rpt layout and passing the caller's DataSet and parameters to the base
' class.
Imports System.Text
Imports WIC.Reporting

Public Class LargeNumberFIRedeemedOutsideAreaReportDefinition : Inherits TTXReportDefinition

    ''' <summary>
    ''' Computed when the class is first used and shared by all instances.
    ''' </summary>
    Private Shared ReadOnly ReportName As String = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\LargeNbrFIRdmdOutsideArea.rpt").ToString
    Private Shared ReportParameters() As IReportParameter

    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters() As IReportParameter)
        Try

            Name = "Large Number of Food Instruments Redeemed Outside of Area"
            ReportPath = ReportName
            Parameters = reportParameters
            Data = Dataset


        Catch Ex As Exception
            Throw Ex
        End Try

    End Sub
End Class
