' Sets up the food instrument package cost report from a DataSet and parameters, with no table
' mapping. The shared constructor builds the Reports folder path once, and each instance appends
' the fixed FIPackageCost.rpt name.
Imports WIC.Reporting
Imports WIC.Reporting.TTXTableMapping
Imports WIC.CaseloadMgmt

Imports System.Text
Imports WIC.Common
Public Class FoodInstrumentPackageCostReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition
    Private Shared ReportParameters() As IReportParameter

    Private Shared ReadOnly ReportLocation As String

    Shared Sub New()

        Dim sb As New Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        ReportLocation = sb.Append("..\Reports\").ToString

    End Sub

    Public Sub New(ByVal Dataset As DataSet, _
                    ByVal reportParameters() As IReportParameter, ByVal reportName As String)


        Try
            Dim rm As New ResourceManager
            Me.Name = "Food Instrument Package Cost Report"
            rm = Nothing
            Me.ReportPath = ReportLocation & "FIPackageCost.rpt"
            Me.Parameters = reportParameters
            Me.Data = Dataset

        Catch ex As Exception
            ' Failures while setting properties are rethrown to the caller.
            Throw ex


        End Try


    End Sub

End Class
