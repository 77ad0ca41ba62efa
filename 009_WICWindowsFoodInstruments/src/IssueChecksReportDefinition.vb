' Builds the issue checks report definition from food instrument print records. The steps match
' the account balance definition: the records are bound through a print-info mapping. All of their
' items are then pooled into one FoodInstrumentItems subreport.
#Region " Imports "


Imports Wic.Common
Imports Wic.Reporting
Imports Wic.Participant
Imports Wic.Vendor
Imports Wic.FoodInstruments

#End Region

Public Class IssueChecksReportDefinition
    Inherits TTXReportDefinition

#Region " Class Member Declarations "

    Private Shared DefaultReportParameters As IReportParameter()

    ''' <summary>
    ''' The file path is resolved against the application base directory when the class is first
    ''' used.
    ''' </summary>
    Private Shared ReadOnly ReportName As String = String.Concat(AppDomain.CurrentDomain.BaseDirectory, "..\Reports\IssueChecksReport.rpt")

#End Region

#Region " Class Methods "

    Public Sub New(ByVal data As FoodInstrumentPrintInfoList, ByVal reportParameters As IReportParameter())
        Me.Name = "Issue Checks"

        Me.ReportPath = ReportName

        Me.Parameters = reportParameters

        Me.Data = data

        Me.TTXTableMapping = New FoodInstrumentPrintInfoMapping

        Me.SubReportDefinitions = New SubReportDefinitions()

        Dim itemsSubReportDefinition As SubReportDefinition

        Dim foodInstrumentItemsMain As FoodInstrumentItems = New FoodInstrumentItems()

        Dim printInfo As FoodInstrumentPrintInfo
        ' Gathering must come before the clearing loop, because clearing drops each record's only
        ' link to its items.
        For Each printInfo In data
            foodInstrumentItemsMain.AddRange(printInfo.FoodInstrumentItems)
        Next

        ' This changes the caller's records: afterwards each holds Nothing for its items, so the
        ' items reach the report only through the subreport built below.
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
