' Maps nineteen fields of HeightWeightBloodWorkList_ttx to same-named members of
' HeightWeightBloodWorkListItem, covering blood tests, height and weight, and growth and BMI
' percentiles. ParticipantSummaryReportDefinition creates two separate instances, one for
' PartSummAnthrop over HeightWeightListItems and one for PartSummBW over the list returned by
' ConvertBloodWorkToHtWtBwLi. One field list therefore serves both subreports, so a change here
' reaches both.
Option Strict On
Option Explicit On

Imports WIC.Reporting

Public Class HeightWeightBloodWorkListItemReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("HeightWeightBloodWorkList_ttx", "HeightWeightBloodWorkListItem")
        ' Each pair repeats one name on both sides, so renaming a list item member or a ttx field
        ' means giving that pair two different names, as TerminationNoticeAddressLabelsMapping
        ' does for its address fields.
        TTXFieldMappings = New TTXFieldMapping() _
                                    {New TTXFieldMapping("StateWicId", "StateWicId"), _
                                     New TTXFieldMapping("ResultDate", "ResultDate"), _
                                     New TTXFieldMapping("HemoGlobin", "HemoGlobin"), _
                                     New TTXFieldMapping("HematoCrit", "HematoCrit"), _
                                     New TTXFieldMapping("LEAD", "LEAD"), _
                                     New TTXFieldMapping("EP", "EP"), _
                                     New TTXFieldMapping("ExceptionReason", "ExceptionReason"), _
                                     New TTXFieldMapping("MeasurementDate", "MeasurementDate"), _
                                     New TTXFieldMapping("LengthInches", "LengthInches"), _
                                     New TTXFieldMapping("Lengtheights", "Lengtheights"), _
                                     New TTXFieldMapping("WeightPounds", "WeightPounds"), _
                                     New TTXFieldMapping("WeightOunces", "WeightOunces"), _
                                     New TTXFieldMapping("ExceptionReasonDesc", "ExceptionReasonDesc"), _
                                     New TTXFieldMapping("Stature", "Stature"), _
                                     New TTXFieldMapping("WeightStaturePercentage", "WeightStaturePercentage"), _
                                     New TTXFieldMapping("HeightForAgePercent", "HeightForAgePercent"), _
                                     New TTXFieldMapping("WeightForAgePercent", "WeightForAgePercent"), _
                                     New TTXFieldMapping("BMI", "BMI"), _
                                     New TTXFieldMapping("BMIPercentage", "BMIPercentage")}
    End Sub

End Class
