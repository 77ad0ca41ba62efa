' Maps the dual-participation report's fields to a list item type in the same way as the
' enrollment mapping. The constructor hands TTXTableMapping its table and item names, then assigns
' the full pair array to TTXFieldMappings. The array holds eighteen fields for person 1 and
' eighteen for person 2. It then adds investigation date and code pairs for each person, followed
' by the shared agency name and the two foster flags. Nothing runs after construction.
Imports WIC.Reporting


Public Class DualParticipationReportMapping
    Inherits TTXTableMapping

    Sub New()
        ' The base constructor call has to come first in a Visual Basic constructor, so
        ' DualParticipation_TTX and DualParticipationCasesListItem are set before the mapping
        ' array exists.
        MyBase.New("DualParticipation_TTX", "DualParticipationCasesListItem")

        ' This array has forty-three pairs. It differs from the enrollment array in three ways:
        ' the agency pairs read AgencyId1 and AgencyId2, each person has PartDate mapped to
        ' PartStartDate rather than a certification start date, and four investigation pairs are
        ' added. Those four appear in the order InvDate1, InvCode1, InvCode2, InvDate2, so search
        ' by name rather than by position. AuthMidInit1 maps to AuthMiddleInitial1 while
        ' AuthMidInit2 maps to AuthMidInitial2. AgencyName maps only to AgencyName1.
        TTXFieldMappings = New TTXFieldMapping() _
        {
                       New TTXFieldMapping("AgencyId1", "AgencyId1"), _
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
                       New TTXFieldMapping("PartDate1", "PartStartDate1"), _
                       New TTXFieldMapping("EffecDate1", "CertEffectiveDate1"), _
                       New TTXFieldMapping("Gender1", "Gender1"), _
                       New TTXFieldMapping("BirthDate1", "DateOfBirth1"), _
                       New TTXFieldMapping("Pounds1", "WeightPounds1"), _
                       New TTXFieldMapping("Ounces1", "WeightOunces1"), _
                       New TTXFieldMapping("AgencyId2", "AgencyId2"), _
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
                       New TTXFieldMapping("PartDate2", "PartStartDate2"), _
                       New TTXFieldMapping("EffecDate2", "CertEffectiveDate2"), _
                       New TTXFieldMapping("Gender2", "Gender2"), _
                       New TTXFieldMapping("BirthDate2", "DateOfBirth2"), _
                       New TTXFieldMapping("Pounds2", "WeightPounds2"), _
                       New TTXFieldMapping("Ounces2", "WeightOunces2"), _
                       New TTXFieldMapping("InvDate1", "PartInvestigationDate1"), _
                       New TTXFieldMapping("InvCode1", "PartInvestigationCode1"), _
                       New TTXFieldMapping("InvCode2", "PartInvestigationCode2"), _
                       New TTXFieldMapping("InvDate2", "PartInvestigationDate2"), _
                       New TTXFieldMapping("AgencyName", "AgencyName1"), _
                       New TTXFieldMapping("LivFstr1", "LivFoster1"), _
                       New TTXFieldMapping("LivFstr2", "LivFoster2")}
    End Sub

End Class
