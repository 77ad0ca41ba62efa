' Defines the redeemed monthly participation report. A shared constructor resolves the Reports
' folder once per type. Each instance then sets the inherited Name, ReportPath, Parameters and
' Data from its arguments. No TTXTableMapping is assigned, so the DataSet is passed to the base as
' given.
Imports System.Text

Imports WIC.Common
Imports WIC.Reporting

Public Class UndupRedemptionMonthlyReportDefinition
    Inherits TTXReportDefinition

#Region " Instance Members "
    Private Shared ReadOnly ReportLocation As String
    Private Shared ReportParameters() As IReportParameter
#End Region

#Region " Constructors "

    ''' <summary>
    ''' A shared constructor runs once, before the type is first used, so every instance shares one
    ''' ReportLocation.
    ''' </summary>
    Shared Sub New()
        Dim bldr As StringBuilder

        bldr = New StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        ' "..\Reports\" is appended to the application base directory. A base of "...\bin\"
        ' becomes "...\bin\..\Reports\", which is the Reports folder beside bin.
        ReportLocation = bldr.Append("..\Reports\").ToString
    End Sub

    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters As IReportParameter())

        Try

            Dim resourceManager As ResourceManager

            resourceManager = New ResourceManager()

            MyBase.Name = "Redeemed Monthly Participation Report"

            resourceManager = Nothing

            MyBase.ReportPath = ReportLocation & "RedeemedParticipation.rpt"

            ' VB names are case-insensitive, so reportParameters here is the constructor argument,
            ' which hides the shared ReportParameters field.
            MyBase.Parameters = reportParameters
            MyBase.Data = Dataset

        Catch ex As Exception
            ' Any exception from the assignments above is rethrown to the caller.
            Throw ex
        End Try
    End Sub
#End Region

End Class
