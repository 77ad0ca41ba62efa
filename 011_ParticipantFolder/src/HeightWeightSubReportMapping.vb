' Maps the measurement date, LengthInches, LengthEighths, WeightPounds and WeightOunces of
' VOCDocumentHtWtSubReport_ttx to same-named members of AnthropContact;
' VOCDocumentReportDefinition fills it with the result of GetRecentAnthropcontact for the
' VOCDocAnthrop subreport.
Option Strict On
Option Explicit On

Imports WIC.Reporting

Public Class HeightWeightSubReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("VOCDocumentHtWtSubReport_ttx", "AnthropContact")
        TTXFieldMappings = New TTXFieldMapping() _
                                    {New TTXFieldMapping("MeasurementDate", "MeasurementDate"), _
                                     New TTXFieldMapping("LengthInches", "LengthInches"), _
                                     New TTXFieldMapping("LengthEighths", "LengthEighths"), _
                                     New TTXFieldMapping("WeightPounds", "WeightPounds"), _
                                     New TTXFieldMapping("WeightOunces", "WeightOunces")}
    End Sub

End Class
