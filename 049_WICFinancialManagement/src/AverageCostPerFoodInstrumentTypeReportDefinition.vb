' Binds the average cost per food instrument type report file to a caller's DataSet and
' parameters. The shared constructor fixes the file path once per type, and each instance
' constructor then fills the inherited name, path, parameters and data.
Imports WIC.Reporting

''' <summary>
''' definitions for the average Cost Per Food Instrument report
''' </summary>
Public Class AverageCostPerFoodInstrumentTypeReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition

    ''' <summary>
    ''' sets the reportlocation name
    ''' </summary>
    Shared ReadOnly ReportLocation As String

    Shared ReportParameters() As IReportParameter

    Shared Sub New()
        Dim pathBuilder As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory())
        ' The base directory is prefixed, so the file is looked up in a Reports folder one level
        ' above the application folder.
        ReportLocation = pathBuilder.Append("..\Reports\AvgCostPerFIType.rpt").ToString()
    End Sub
    ''' <summary>
    ''' Constructor  
    ''' </summary>
    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters As IReportParameter())
        Try
            Dim resMgr As New WIC.Common.ResourceManager
            Me.Name = resMgr.GetString(20071)


            resMgr = Nothing

            Me.ReportPath = ReportLocation
            ' VB names are case-insensitive, so this is the constructor argument, which hides the
            ' shared ReportParameters field.
            Me.Parameters = reportParameters
            Me.Data = Dataset
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
