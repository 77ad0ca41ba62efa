' Defines the federal unduplicated enrollment report. A shared constructor resolves the Reports
' folder once per type. Each instance sets the inherited Name, ReportPath, Parameters and Data,
' passing the DataSet straight to the base class without a table mapping.
Imports System.Text

Imports WIC.Common
Imports WIC.Reporting

Public Class UnduplicatedEnrFederalDefinition
    Inherits TTXReportDefinition

#Region " Instance Members "
    Private Shared ReadOnly ReportLocation As String
    Private Shared ReportParameters() As IReportParameter
#End Region

#Region " Constructors "

    ''' <summary>
    ''' Executes once per type before first use; ReportLocation is ReadOnly, so only this
    ''' constructor can set it.
    ''' </summary>
    Shared Sub New()
        Dim bldr As StringBuilder

        bldr = New StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        ' For a base directory of "...\bin\", this gives "...\bin\..\Reports\", the Reports folder
        ' next to bin.
        ReportLocation = bldr.Append("..\Reports\").ToString
    End Sub

    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters As IReportParameter(), ByVal reportName As String)

        Try

            Dim resourceManager As ResourceManager

            resourceManager = New ResourceManager()

            MyBase.Name = "UndupEnrollmentFed"

            resourceManager = Nothing

            ' The file name is joined to the shared folder.
            MyBase.ReportPath = ReportLocation & "UndupEnrollmentFed.rpt"

            ' Because VB names ignore case, reportParameters is the constructor argument, which
            ' hides the shared field.
            MyBase.Parameters = reportParameters
            MyBase.Data = Dataset

        Catch ex As Exception
            ' Exceptions from the assignments go back to the caller.
            Throw ex
        End Try
    End Sub
#End Region

End Class
