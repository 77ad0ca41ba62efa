' Maps StateWicId, TotalFoodInstruments, the first and last use dates and the certification start
' and end dates of PrtFoodInstruments_ttx to same-named members of PrtFoodInstrumentListItem;
' ParticipantSummaryReportDefinition uses it for the PartSummFoodInst subreport over
' PrtFoodInstrumentListItems.
Option Strict On
Option Explicit On

Imports WIC.Reporting
Imports WIC.FoodInstruments
Imports WIC.Participant

Public Class PrtFoodInstrumentsReportMapping
    Inherits TTXTableMapping

    Public Sub New()

        'this needs to match the table name in ttx
        MyBase.New("PrtFoodInstruments_ttx", "PrtFoodInstrumentListItem")

        TTXFieldMappings = New TTXFieldMapping() _
                           {New TTXFieldMapping("StateWicId", "StateWicId"), _
                            New TTXFieldMapping("TotalFoodInstruments", "TotalFoodInstruments"), _
                            New TTXFieldMapping("LastUseDate", "LastUseDate"), _
                            New TTXFieldMapping("FirstUseDate", "FirstUseDate"), _
                            New TTXFieldMapping("CertStartDate", "CertStartDate"), _
                            New TTXFieldMapping("CertEndDate", "CertEndDate")}

    End Sub

End Class
