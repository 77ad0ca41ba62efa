' Configures the vendor billing statement: the full .rpt path is computed once in the shared
' constructor, and each instance binds the given statement items, the caller's parameters and a
' billing statement table mapping to the base definition.
Imports WIC.Vendor
Imports Wic.Reporting
Imports System.Text

Public Class VendorBillingStatementDefinition
    Inherits TTXReportDefinition
#Region "Class Constants"

    Shared ReadOnly ReportName As String

    Shared ReadOnly ReportParameters As IReportParameter()

#End Region

#Region "Constructors"

    Shared Sub New()
        Dim loadLocation As New System.Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        ' Holds the full file path rather than just the folder, so the instance sets ReportPath to
        ' it unchanged.
        ReportName = loadLocation.Append("..\Reports\VendorBillingStatement.rpt").ToString()
    End Sub

    Public Sub New(ByVal VendorBillingStmtListItems As VendorBillingStmtListItems, ByVal reportParameters As IReportParameter())

        MyBase.Name = "Vendor Billing Statement"
        MyBase.ReportPath = ReportName

        MyBase.Parameters = reportParameters
        MyBase.Data = VendorBillingStmtListItems
        MyBase.TTXTableMapping = New VendorBillingStatementMappings

    End Sub

#End Region
End Class
