' Maps StateWicId, PrescriptionDate, Description, UnitOFMeasure, ItemQuantity and the
' certification start and end dates of PrtFoodPackage_ttx to same-named members of
' PrtFoodPackageListItem; ParticipantSummaryReportDefinition binds it to PrtFoodPackageListItems
' for the PartSummFoodPkg subreport.
Option Strict On
Option Explicit On

Imports WIC.Reporting
Imports WIC.FoodInstruments
Imports WIC.Participant

Public Class PrtFoodPackageReportMapping
    Inherits TTXTableMapping

    Public Sub New()

        'this needs to match the table name in ttx
        MyBase.New("PrtFoodPackage_ttx", "PrtFoodPackageListItem")

        TTXFieldMappings = New TTXFieldMapping() _
                           {New TTXFieldMapping("StateWicId", "StateWicId"), _
                            New TTXFieldMapping("PrescriptionDate", "PrescriptionDate"), _
                            New TTXFieldMapping("Description", "Description"), _
                            New TTXFieldMapping("UnitOFMeasure", "UnitOFMeasure"), _
                            New TTXFieldMapping("CertStartDate", "CertStartDate"), _
                            New TTXFieldMapping("CertEndDate", "CertEndDate"), _
                            New TTXFieldMapping("ItemQuantity", "ItemQuantity")}


    End Sub

End Class
