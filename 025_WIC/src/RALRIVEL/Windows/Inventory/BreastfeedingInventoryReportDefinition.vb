' Builds an inventory report definition whose .rpt file depends on a flag. True selects
' BreastpumpInventory.rpt and False selects BreastpumpInventorySummary.rpt, both in a Reports
' folder resolved from the application base directory. The shared constructor fills both paths
' once, before the first instance is made. Every instance attaches the same data and
' BreastfeedingInventoryReportMapping.
Imports RALRIVEL.Inventory
Imports RALRIVEL.Reporting
Imports System.Text

Namespace WIC.Windows.Inventory

    Public Class BreastfeedingInventoryReportDefinition
        Inherits TTXReportDefinition

#Region " Constants & Variables "

        Private Shared ReadOnly ReportName As String
        Private Shared ReadOnly SummaryReportName As String

#End Region

#Region " Constructors "

        ''' <summary>
        ''' Runs once per application domain, before any instance is created. The ReadOnly shared
        ''' fields can be assigned only here or in their declarations.
        ''' </summary>
        Shared Sub New()
            ' Define the default report name
            Dim sb As New StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
            ReportName = sb.Append("..\Reports\BreastpumpInventory.rpt").ToString
            ' Define the default summary report name
            Dim summarysb As New StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
            SummaryReportName = summarysb.Append("..\Reports\BreastpumpInventorySummary.rpt").ToString
        End Sub

        ''' <summary>
        ''' The list items are attached unchanged, whichever path the flag selects.
        ''' </summary>
        Public Sub New(ByVal inventoryReportListItems As InventoryReportListItems, _
                       ByVal reportParameters() As IReportParameter, _
                       ByVal flag As Boolean)
            MyBase.New()
            Me.Name = "Inventory Report"

            If flag Then
                Me.ReportPath = ReportName
            Else
                Me.ReportPath = SummaryReportName
            End If
            Me.Parameters = reportParameters
            Me.Data = inventoryReportListItems
            Me.TTXTableMapping = New BreastfeedingInventoryReportMapping
        End Sub

#End Region

    End Class
End Namespace
