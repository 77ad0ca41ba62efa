' Defines the unduplicated enrollment yearly report. The shared constructor computes the Reports
' folder path once per type. Each instance then fills the inherited Name, ReportPath, Parameters
' and Data, with the DataSet handed over directly and no table mapping assigned.
Imports System.Text

Imports WIC.Common
Imports WIC.Reporting

Public Class UnduplicateEnrollmentReportDefinition
    Inherits TTXReportDefinition

#Region " Instance Members "
    Private Shared ReadOnly ReportLocation As String
    Private Shared ReportParameters() As IReportParameter
#End Region

#Region " Constructors "

    ''' <summary>
    ''' Runs once before first use of the type, so ReportLocation can be ReadOnly and shared by all
    ''' instances.
    ''' </summary>
    Shared Sub New()
        Dim bldr As StringBuilder

        bldr = New StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        ' The resulting path is the base directory followed by "..\Reports\", i.e. a Reports
        ' folder one level above the base directory.
        ReportLocation = bldr.Append("..\Reports\").ToString
    End Sub

    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters As IReportParameter())

        Try

            Dim resourceManager As ResourceManager

            resourceManager = New ResourceManager()

            MyBase.Name = "Unduplicated Enrollment Yearly Report"

            resourceManager = Nothing

            ' The file name is appended to the shared folder path.
            MyBase.ReportPath = ReportLocation & "EnrollmentUndup.rpt"


            ' The argument reportParameters hides the shared field of the same name, since VB
            ' ignores case.
            MyBase.Parameters = reportParameters
            MyBase.Data = Dataset

        Catch ex As Exception
            ' Failures in these assignments are rethrown to the caller.
            Throw ex
        End Try
    End Sub
#End Region

End Class
