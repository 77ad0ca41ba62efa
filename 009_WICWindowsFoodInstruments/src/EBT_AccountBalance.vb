' Builds the account balance report definition from a list of food instrument print records. The
' constructor binds the records through a print-info mapping. It then moves every record's items
' into one combined collection that feeds a single FoodInstrumentItems subreport.
#Region " Imports "

Imports System

Imports Wic.Common
Imports Wic.Reporting
Imports Wic.Participant
Imports Wic.Vendor
Imports Wic.FoodInstruments

#End Region

Public Class EBT_AccountBalance
    Inherits TTXReportDefinition

#Region " Class Member Declarations "

    Private Shared DefaultReportParameters As IReportParameter()

    ''' <summary>
    ''' Concat adds no separator, so this path relies on BaseDirectory ending in one; the relative
    ''' part then leads to a Reports folder next to the application folder.
    ''' </summary>
    Private Shared ReadOnly ReportName As String = String.Concat(AppDomain.CurrentDomain.BaseDirectory, "..\Reports\EBT_AccountBalance.rpt")

#End Region

#Region " Class Methods "

    Public Sub New(ByVal data As FoodInstrumentPrintInfoList, ByVal reportParameters As IReportParameter())
        Me.Name = "EBT_AccountBalance"

        Me.ReportPath = ReportName

        Me.Parameters = reportParameters

        Me.Data = data

        Me.TTXTableMapping = New FoodInstrumentPrintInfoMapping

        Me.SubReportDefinitions = New SubReportDefinitions()

        Dim itemsSubReportDefinition As SubReportDefinition

        Dim foodInstrumentItemsMain As FoodInstrumentItems = New FoodInstrumentItems()

        Dim printInfo As FoodInstrumentPrintInfo
        ' Gathering must finish before the clearing loop below, or the items would be lost.
        For Each printInfo In data
            foodInstrumentItemsMain.AddRange(printInfo.FoodInstrumentItems)
        Next

        ' This changes the caller's records: afterwards each holds Nothing for its items, so the
        ' items reach the report only through the subreport.
        For Each printInfo In data
            printInfo.FoodInstrumentItems = Nothing
        Next

        ' Household Woman SubReports Datasets overlapp. Therefore the child Datasets have to be distinct.
        itemsSubReportDefinition = New SubReportDefinition()
        itemsSubReportDefinition.SubReportName = "FoodInstrumentItems"
        itemsSubReportDefinition.Data = foodInstrumentItemsMain ' TTXTableMapping will take care of distinct.
        itemsSubReportDefinition.TTXTableMapping = New FoodInstrumentItemMapping
        Me.SubReportDefinitions.Add(itemsSubReportDefinition)
    End Sub

#End Region

End Class
