' Binds a caller-supplied DataSet and parameters to the enrollees by age and race report, with no
' table mapping. The .rpt file name is fixed in the constructor and appended to a Reports folder
' path built once by the shared constructor.
Imports WIC.Reporting
Imports WIC.Reporting.TTXTableMapping
Imports WIC.CaseloadMgmt

Imports System.Text
Imports WIC.Common

Public Class EnrolleesByAgeRaceDefinition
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
            Me.Name = "Enrollees by Age Race"
            rm = Nothing
            Me.ReportPath = ReportLocation & "EnrolleesByAgeRace.rpt"
            Me.Parameters = reportParameters
            Me.Data = Dataset

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

End Class
