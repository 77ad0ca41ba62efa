' Configures the vendor sanction points report: the shared constructor computes the
' VendorSanctionPoints.rpt path and a one-entry title parameter once, and each instance binds the
' sanction point list items, the caller's parameters and a sanctions table mapping.
Imports WIC.Vendor
Imports Wic.Reporting


Public Class VendorSanctionsReportDefintion
    Inherits TTXReportDefinition
#Region "Class Constants"

    Shared ReadOnly ReportName As String

    Shared ReadOnly ReportParameters As IReportParameter()

#End Region

#Region "Constructors"

    Shared Sub New()
        Dim loadLocation As New System.Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        ReportName = loadLocation.Append("..\Reports\VendorSanctionPoints.rpt").ToString()
        ' A ReadOnly array holding only parReportName with the report title.
        ReportParameters = New IReportParameter() { _
                 New ReportParameter("parReportName", "Vendor Sanction Points Report") _
             }
    End Sub

    ''' <summary>
    ''' Sets report configuration (ReportName, ReportPath, DataObject).
    ''' </summary>
    Public Sub New(ByVal VendorSanctionPoints As VendorSanctionPointsListItems, ByVal reportParameters As IReportParameter() _
)

        ' The title names a 15-point threshold, but this class applies no filter itself, so the
        ' items passed in decide which vendors appear.
        MyBase.Name = "Vendor With 15 or More Sanction Points Report"
        MyBase.ReportPath = ReportName

        MyBase.Parameters = reportParameters
        MyBase.Data = VendorSanctionPoints
        MyBase.TTXTableMapping = New VendorSanctionsReportMapping

    End Sub

#End Region
End Class
