' Configures the vendor violations and sanctions report with a Totals subreport; the main report
' and the subreport are given the same violation items, each through its own violation table
' mapping.
Imports WIC.Vendor
Imports Wic.Reporting

''' <summary>
''' Definition Class for the Vendor Violation Report.
''' </summary>
Public Class VendorViolationsReportDefinition
    Inherits TTXReportDefinition
#Region "Class Constants"

    Shared ReportParameters As IReportParameter()
    ''' <summary>
    ''' Computed once by an inline shared initializer as the base directory plus
    ''' ..\Reports\VendorViolationsandSanctions.rpt.
    ''' </summary>
    Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\VendorViolationsandSanctions.rpt"

#End Region

    Public Sub New(ByVal data As VendorViolationReportItems, ByVal reportParameters As IReportParameter())
        MyBase.Name = "Vendor Violation Report"
        MyBase.ReportPath = ReportName

        MyBase.Parameters = reportParameters
        MyBase.Data = data
        MyBase.TTXTableMapping = New VendorViolationsReportMapping
        Dim vvrs As New SubReportDefinition
        With vvrs
            .SubReportName = "Totals"
            .Data = data
            .TTXTableMapping = New VendorViolationsReportMapping
        End With

        ' Adds to the SubReportDefinitions collection the base object already holds; no new
        ' collection is created in this class.
        SubReportDefinitions.Add(vvrs)

    End Sub

End Class
