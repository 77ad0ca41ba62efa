' Maps the dual-enrollment report's fields to a list item type. The constructor passes a table
' name and a list item name to TTXTableMapping, then fills the inherited TTXFieldMappings array
' with name pairs. The pairs describe two people side by side: eighteen fields ending in 1, the
' same eighteen ending in 2, and then three extra pairs. All the work happens when an instance is
' constructed; no other members or shared state are involved.
Imports WIC.Reporting


Public Class DualEnrollmentReportMapping
    Inherits TTXTableMapping

    Sub New()
        ' Visual Basic requires the base constructor call to be the first statement, so the names
        ' DualEnrollment_TTX and DualEnrollmentListItem are fixed before the mappings below are
        ' assigned.
        MyBase.New("DualEnrollment_TTX", "DualEnrollmentListItem")

        ' Each first string is kept exactly as written, including AgecnyId1 and AgecnyId2, and it
        ' may differ from its partner: StartDate1 pairs with CertStartDate1, and Pounds1 pairs
        ' with WeightPounds1. The two slots are not word-for-word parallel on the second side,
        ' since AuthMidInit1 maps to AuthMiddleInitial1 but AuthMidInit2 maps to AuthMidInitial2.
        ' When adding or renaming a field, copy the exact line for the slot concerned. AgencyName
        ' has no suffix and maps only to AgencyName1.
        TTXFieldMappings = New TTXFieldMapping() _
        {
                         New TTXFieldMapping("AgecnyId1", "AgencyId1"), _
                         New TTXFieldMapping("SvcSiteId1", "ServiceSiteId1"), _
                         New TTXFieldMapping("LstName1", "LastName1"), _
                         New TTXFieldMapping("FstName1", "FirstName1"), _
                         New TTXFieldMapping("MidInit1", "MiddleInitial1"), _
                         New TTXFieldMapping("Address1", "Address1"), _
                         New TTXFieldMapping("City1", "City1"), _
                         New TTXFieldMapping("AuthLstName1", "AuthLastName1"), _
                         New TTXFieldMapping("AuthFstName1", "AuthFirstName1"), _
                         New TTXFieldMapping("AuthMidInit1", "AuthMiddleInitial1"), _
                         New TTXFieldMapping("WicId1", "StateWicId1"), _
                         New TTXFieldMapping("WicStatus1", "WicStatus1"), _
                         New TTXFieldMapping("StartDate1", "CertStartDate1"), _
                         New TTXFieldMapping("EffecDate1", "CertEffectiveDate1"), _
                         New TTXFieldMapping("Gender1", "Gender1"), _
                         New TTXFieldMapping("BirthDate1", "DateOfBirth1"), _
                         New TTXFieldMapping("Pounds1", "WeightPounds1"), _
                         New TTXFieldMapping("Ounces1", "WeightOunces1"), _
                         New TTXFieldMapping("AgecnyId2", "AgencyId2"), _
                         New TTXFieldMapping("SvcSiteId2", "ServiceSiteId2"), _
                         New TTXFieldMapping("LstName2", "LastName2"), _
                         New TTXFieldMapping("FstName2", "FirstName2"), _
                         New TTXFieldMapping("MidInit2", "MiddleInitial2"), _
                         New TTXFieldMapping("Address2", "Address2"), _
                         New TTXFieldMapping("City2", "City2"), _
                         New TTXFieldMapping("AuthLstName2", "AuthLastName2"), _
                         New TTXFieldMapping("AuthFstName2", "AuthFirstName2"), _
                         New TTXFieldMapping("AuthMidInit2", "AuthMidInitial2"), _
                         New TTXFieldMapping("WicId2", "StateWicId2"), _
                         New TTXFieldMapping("WicStatus2", "WicStatus2"), _
                         New TTXFieldMapping("StartDate2", "CertStartDate2"), _
                         New TTXFieldMapping("EffecDate2", "CertEffectiveDate2"), _
                         New TTXFieldMapping("Gender2", "Gender2"), _
                         New TTXFieldMapping("BirthDate2", "DateOfBirth2"), _
                         New TTXFieldMapping("Pounds2", "WeightPounds2"), _
                         New TTXFieldMapping("Ounces2", "WeightOunces2"), _
                         New TTXFieldMapping("AgencyName", "AgencyName1"), _
                         New TTXFieldMapping("LivFstr1", "LivFoster1"), _
                         New TTXFieldMapping("LivFstr2", "LivFoster2")}
    End Sub

End Class
