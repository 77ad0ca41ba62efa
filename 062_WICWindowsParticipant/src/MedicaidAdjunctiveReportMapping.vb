' Builds the fixed column map for one report by passing two names to the TTXTableMapping base
' constructor, filling an array of TTXFieldMapping name pairs and storing it in TTXFieldMappings,
' so every instance carries the same nineteen pairs.
Imports WIC.Reporting

Public Class MedicaidAdjunctiveReportMapping
    Inherits WIC.Reporting.TTXTableMapping

    Sub New()
        MyBase.New("MedicaidAdjunctive_ttx", "MedicaidAdjunctiveListItem")

        ' Upper bound 18 gives nineteen slots, indices 0 through 18, and each one is filled below;
        ' a slot left unset would stay Nothing inside the array handed over.
        Dim lMapping(18) As WIC.Reporting.TTXFieldMapping


        lMapping(0) = New WIC.Reporting.TTXFieldMapping("AgencyId", "AgencyId")
        lMapping(1) = New WIC.Reporting.TTXFieldMapping("ServiceSiteId", "ServiceSiteId")
        ' The only pair whose two names differ, InfantCnt against InfantCount; every other pair
        ' repeats one name on both sides.
        lMapping(2) = New WIC.Reporting.TTXFieldMapping("InfantCnt", "InfantCount")
        lMapping(3) = New WIC.Reporting.TTXFieldMapping("Child12Cnt", "Child12Cnt")
        lMapping(4) = New WIC.Reporting.TTXFieldMapping("Child23Cnt", "Child23Cnt")
        lMapping(5) = New WIC.Reporting.TTXFieldMapping("Child34Cnt", "Child34Cnt")
        lMapping(6) = New WIC.Reporting.TTXFieldMapping("Child45Cnt", "Child45Cnt")
        lMapping(7) = New WIC.Reporting.TTXFieldMapping("PregnantCnt", "PregnantCnt")
        lMapping(8) = New WIC.Reporting.TTXFieldMapping("BreastfedCnt", "BreastfedCnt")
        lMapping(9) = New WIC.Reporting.TTXFieldMapping("NonBreastfedCnt", "NonBreastfedCnt")
        ' Indices 10 to 17 repeat the eight counts at 2 to 9 with a Med prefix, in the same order.
        lMapping(10) = New WIC.Reporting.TTXFieldMapping("MedInfantCnt", "MedInfantCnt")
        lMapping(11) = New WIC.Reporting.TTXFieldMapping("MedChild12Cnt", "MedChild12Cnt")
        lMapping(12) = New WIC.Reporting.TTXFieldMapping("MedChild23Cnt", "MedChild23Cnt")
        lMapping(13) = New WIC.Reporting.TTXFieldMapping("MedChild34Cnt", "MedChild34Cnt")
        lMapping(14) = New WIC.Reporting.TTXFieldMapping("MedChild45Cnt", "MedChild45Cnt")
        lMapping(15) = New WIC.Reporting.TTXFieldMapping("MedPregnantCnt", "MedPregnantCnt")
        lMapping(16) = New WIC.Reporting.TTXFieldMapping("MedBreastfedCnt", "MedBreastfedCnt")
        lMapping(17) = New WIC.Reporting.TTXFieldMapping("MedNonBreastfedCnt", "MedNonBreastfedCnt")
        lMapping(18) = New WIC.Reporting.TTXFieldMapping("CertEffectiveDateCYM", "CertEffectiveDateCYM")


        ' Set once after every slot is filled; adding a field means raising the bound and
        ' appending the next index.
        Me.TTXFieldMappings = lMapping

    End Sub

End Class
