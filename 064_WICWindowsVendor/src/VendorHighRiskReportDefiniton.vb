' Configures the high risk vendor report: the shared constructor computes the .rpt path and
' prepares a one-entry parameter array once, and each instance sets the name, the path, the
' caller's parameters, the high risk list items and a new table mapping on the base definition.
Imports WIC.Vendor
Imports Wic.Reporting

''' <summary>
''' Definition Class for High Risk Vendor Report
''' </summary>
Public Class VendorHighRiskReportDefiniton
    Inherits TTXReportDefinition
#Region "Class Constants"

    Shared ReadOnly ReportName As String
    Shared ReadOnly ReportParameters As IReportParameter()

#End Region

#Region "Constructors"

    Shared Sub New()
        Dim loadLocation As New System.Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        ReportName = loadLocation.Append("..\Reports\VendorHighRisk.rpt").ToString()
        ' A single parReportName parameter carrying the report title; because the field is
        ' ReadOnly, it can be set only here.
        ReportParameters = New IReportParameter() { _
                 New ReportParameter("parReportName", "High Risk Report") _
             }
    End Sub

    ''' <summary>
    ''' Sets report configuration (ReportName, ReportPath, DataObject).
    ''' </summary>
    Public Sub New(ByVal HighRiskReportListItems As HighRiskReportListItems, ByVal reportParameters As IReportParameter() _
        )

        MyBase.Name = "High Risk Report"
        ' Every instance gets the same path, since the shared constructor has already run before
        ' any instance is built.
        MyBase.ReportPath = ReportName

        MyBase.Parameters = reportParameters
        MyBase.Data = HighRiskReportListItems
        MyBase.TTXTableMapping = New VendorHighRiskReportMappings

    End Sub

#End Region
End Class
