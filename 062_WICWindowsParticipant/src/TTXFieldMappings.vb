' Defines four report table mappings, each a TTXTableMapping subclass whose constructor does all
' the work. The constructor passes a table name and a list item name to the base constructor,
' builds an array of TTXFieldMapping pairs and assigns it to the inherited TTXFieldMappings
' property. None of the classes has members beyond New and they share no state, so a mapping is
' fully set up once construction returns. Each pair links the name given as its first argument to
' the name given as its second.
Imports WIC.Reporting


''' <summary>
''' Links the survey results table to SurveyResultsListItem; the first-argument names here are all
''' upper case while the second arguments are mixed case and often different words, such as NCOUNT
''' to NoCount, so every pair is spelled out.
''' </summary>
Public Class SurveyResultsReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("SurveyResults_ttx", "SurveyResultsListItem")

        ' VB takes the upper bound here, not the length: (13) allocates 14 slots, indices 0 to 13,
        ' and all of them are filled below; adding a field means raising the bound, and a slot
        ' left unassigned would stay Nothing.
        Dim fieldMappings(13) As TTXFieldMapping

        fieldMappings(0) = New TTXFieldMapping("AGENCYID", "AgencyId")
        fieldMappings(1) = New TTXFieldMapping("SERVICESITEID", "ServiceSiteId")
        fieldMappings(2) = New TTXFieldMapping("NCOUNT", "NoCount")
        fieldMappings(3) = New TTXFieldMapping("NORESPONSE", "NoResponses")
        fieldMappings(4) = New TTXFieldMapping("QUESTION", "QuestionText")
        fieldMappings(5) = New TTXFieldMapping("QUESTIONNBR", "QuestionNumber")
        fieldMappings(6) = New TTXFieldMapping("UCOUNT", "UnsureCount")
        fieldMappings(7) = New TTXFieldMapping("YCOUNT", "YesCount")
        fieldMappings(8) = New TTXFieldMapping("AGENCYNAME", "AgencyName")
        fieldMappings(9) = New TTXFieldMapping("SERVICESITENAME", "ClinicName")
        fieldMappings(10) = New TTXFieldMapping("ANSWERCD", "AnswerCd")
        fieldMappings(11) = New TTXFieldMapping("RESPONDENTID", "RespondentId")
        fieldMappings(12) = New TTXFieldMapping("MEMOTEXT", "MemoText")
        fieldMappings(13) = New TTXFieldMapping("LANGUAGECD", "LanguageCd")

        ' The array is handed to the base only after every slot is set, so the property never
        ' holds a partly filled list.
        Me.TTXFieldMappings = fieldMappings
    End Sub
End Class

''' <summary>
''' Of the four voided food instrument pairs, only VoidCode to VoidedReasonCode renames the field;
''' AgencyId and AgencyName keep the same text on both sides.
''' </summary>
Public Class VoidedFoodInstruementsReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("VoidedFoodInstruments_TTX", "VoidedFIListItem")

        ' Upper bound 3 gives four elements, indices 0 to 3, one for each assignment below.
        Dim fieldMappings(3) As TTXFieldMapping

        fieldMappings(0) = New TTXFieldMapping("AgencyId", "AgencyId")
        fieldMappings(1) = New TTXFieldMapping("AgencyName", "AgencyName")
        fieldMappings(2) = New TTXFieldMapping("VoidCode", "VoidedReasonCode")
        fieldMappings(3) = New TTXFieldMapping("VoidedDate", "VoIdedDate")

        Me.TTXFieldMappings = fieldMappings
    End Sub
End Class

''' <summary>
''' Breastfeeding summary mapping; the first three pairs rename fields (SectionName to Section,
''' LocalAgencyID to AgencyId, LocalAgencyDesc to AgencyDesc), and most of the rest repeat one name
''' on both sides.
''' </summary>
Public Class SummaryStatisticsBreastfeedingReportMapping
    Inherits WIC.Reporting.TTXTableMapping

    Public Sub New()
        MyBase.New("SummaryStatisticsBreastfeeding", "SummaryStatisticsBreastfeedingListItem")

        ' (52) allocates 53 slots, 0 through 52; the indices run in order with none skipped, so a
        ' new entry would go at index 53 after the bound is raised to 53.
        Dim fieldMappings(52) As TTXFieldMapping

        fieldMappings(0) = New TTXFieldMapping("SectionName", "Section")
        fieldMappings(1) = New TTXFieldMapping("LocalAgencyID", "AgencyId")
        fieldMappings(2) = New TTXFieldMapping("LocalAgencyDesc", "AgencyDesc")
        ' The third-month and 24-month groups each repeat the Yes, No, Un and InComp suffixes,
        ' first for EverBF and then for the Mom3MonPart variant.
        fieldMappings(3) = New TTXFieldMapping("Age3rdMonthEverBFYes", "Age3rdMonthEverBFYes")
        fieldMappings(4) = New TTXFieldMapping("Age3rdMonthEverBFNo", "Age3rdMonthEverBFNo")
        fieldMappings(5) = New TTXFieldMapping("Age3rdMonthEverBFUn", "Age3rdMonthEverBFUn")
        fieldMappings(6) = New TTXFieldMapping("Age3rdMonthEverBFInComp", "Age3rdMonthEverBFInComp")
        fieldMappings(7) = New TTXFieldMapping("Age3rdMonthMom3MonPartEverBFYes", "Age3rdMonthMom3MonPartEverBFYes")
        fieldMappings(8) = New TTXFieldMapping("Age3rdMonthMom3MonPartEverBFNo", "Age3rdMonthMom3MonPartEverBFNo")
        fieldMappings(9) = New TTXFieldMapping("Age3rdMonthMom3MonPartEverBFUn", "Age3rdMonthMom3MonPartEverBFUn")
        fieldMappings(10) = New TTXFieldMapping("Age3rdMonthMom3MonPartEverBFInComp", "Age3rdMonthMom3MonPartEverBFInComp")
        fieldMappings(11) = New TTXFieldMapping("Agb9AyxzUnxeVWCvpGQPcd", "Agb9AyxzUnxeVWCvpGQPcd")
        fieldMappings(12) = New TTXFieldMapping("Agy4XvbrBtxiOZSvuZVMo", "Agy4XvbrBtxiOZSvuZVMo")
        fieldMappings(13) = New TTXFieldMapping("Agm5DldjXtgnOMWabDBPn", "Agm5DldjXtgnOMWabDBPn")
        fieldMappings(14) = New TTXFieldMapping("Age1YearEverBFCurBFInComp", "Age1YearEverBFCurBFInComp")
        fieldMappings(15) = New TTXFieldMapping("Agm8DkfgKfl8FspVwnrRwtdPTYmyQFNgc", "Agm8DkfgKfl8FspVwnrRwtdPTYmyQFNgc")
        fieldMappings(16) = New TTXFieldMapping("Agx6TrxzUkf5NihUgyqIqhcRVYbjTHAq", "Agx6TrxzUkf5NihUgyqIqhcRVYbjTHAq")
        fieldMappings(17) = New TTXFieldMapping("Agl0IpabQik9OicWnkkHvygFHIxsOFNc", "Agl0IpabQik9OicWnkkHvygFHIxsOFNc")
        fieldMappings(18) = New TTXFieldMapping("Age1YearMom3MonPartEverBFCurBFInComp", "Age1YearMom3MonPartEverBFCurBFInComp")
        fieldMappings(19) = New TTXFieldMapping("Age24MonthsEverBFYes", "Age24MonthsEverBFYes")
        fieldMappings(20) = New TTXFieldMapping("Age24MonthsEverBFNo", "Age24MonthsEverBFNo")
        fieldMappings(21) = New TTXFieldMapping("Age24MonthsEverBFUn", "Age24MonthsEverBFUn")
        fieldMappings(22) = New TTXFieldMapping("Age24MonthsEverBFInComp", "Age24MonthsEverBFInComp")
        fieldMappings(23) = New TTXFieldMapping("Age24MonthsMom3MonPartEverBFYes", "Age24MonthsMom3MonPartEverBFYes")
        fieldMappings(24) = New TTXFieldMapping("Age24MonthsMom3MonPartEverBFNo", "Age24MonthsMom3MonPartEverBFNo")
        fieldMappings(25) = New TTXFieldMapping("Age24MonthsMom3MonPartEverBFUn", "Age24MonthsMom3MonPartEverBFUn")
        fieldMappings(26) = New TTXFieldMapping("Age24MonthsMom3MonPartEverBFInComp", "Age24MonthsMom3MonPartEverBFTInComp")
        ' From here the pairs move to age ranges such as Age1Day and Age2To3Days, several of them
        ' followed by a Mom3MonPart counterpart.
        fieldMappings(27) = New TTXFieldMapping("Age1Day", "Age1Day")
        fieldMappings(28) = New TTXFieldMapping("Ago4SieYbt3CsbMziy", "Ago4SieYbt3CsbMziy")
        fieldMappings(29) = New TTXFieldMapping("Age2To3Days", "Age2To3Days")
        fieldMappings(30) = New TTXFieldMapping("Agc4Ah8NmyeFvv9QjjOhlm", "Agc4Ah8NmyeFvv9QjjOhlm")
        fieldMappings(31) = New TTXFieldMapping("Age4To7Days", "Age4To7Days")
        fieldMappings(32) = New TTXFieldMapping("Agu3Fp2MiyxIbn1IekVmzm", "Agu3Fp2MiyxIbn1IekVmzm")
        fieldMappings(33) = New TTXFieldMapping("Age2Weeks", "Age2Weeks")
        fieldMappings(34) = New TTXFieldMapping("Age2WeeksMom3MonPart", "Age2WeeksMom3MonPart")
        fieldMappings(35) = New TTXFieldMapping("Age3Weeks", "Age3Weeks")
        fieldMappings(36) = New TTXFieldMapping("Age3WeeksMom3MonPart", "Age3WeeksMom3MonPart")
        fieldMappings(37) = New TTXFieldMapping("Age4To8Weeks", "Age4To8Weeks")
        fieldMappings(38) = New TTXFieldMapping("Agc8Ti6KcrhbBrj4VhwDqbu", "Agc8Ti6KcrhbBrj4VhwDqbu")
        fieldMappings(39) = New TTXFieldMapping("Age3Months", "Age3Months")
        fieldMappings(40) = New TTXFieldMapping("Age3MonthsMom3MonPart", "Age3MonthsMom3MonPart")
        fieldMappings(41) = New TTXFieldMapping("Age3MonthsStillBF", "Age3MonthsStillBF")
        fieldMappings(42) = New TTXFieldMapping("Age3MonthsStillBFMom3MonPart", "Age3MonthsStillBFMom3MonPart")
        fieldMappings(43) = New TTXFieldMapping("Incomplete", "Incomplete")
        fieldMappings(44) = New TTXFieldMapping("IncompleteMom3MonPart", "IncompleteMom3MonPart")
        fieldMappings(45) = New TTXFieldMapping("Agk2kwKnieyHuorKAImhBGDcj", "Agk2kwKnieyHuorKAImhBGDcj")
        fieldMappings(46) = New TTXFieldMapping("Agw9lvJtahjHgisHXHvgYPHy", "Agw9lvJtahjHgisHXHvgYPHy")
        fieldMappings(47) = New TTXFieldMapping("Ags1ngCitfyUpfhBVVpsKUSp", "Ags1ngCitfyUpfhBVVpsKUSp")
        ' Entries 48 and 52 add third-month CurBF InComp fields near the end of the array, not
        ' next to the other third-month entries at 3 to 10.
        fieldMappings(48) = New TTXFieldMapping("Age3rdMonthEverBFCurBFInComp", "Age3rdMonthEverBFCurBFInComp")
        fieldMappings(49) = New TTXFieldMapping("Agn9adKzwzdKvc3OlkUmacZdhcIQUweDBBtf", "Agn9adKzwzdKvc3OlkUmacZdhcIQUweDBBtf")
        fieldMappings(50) = New TTXFieldMapping("Agx4txEfqewEfe6HorBwoxKyegRWBhmZHTl", "Agx4txEfqewEfe6HorBwoxKyegRWBhmZHTl")
        fieldMappings(51) = New TTXFieldMapping("Agg1ubIgqvbRvo2WlcHqnqYkuhHKTkpIMPv", "Agg1ubIgqvbRvo2WlcHqnqYkuhHKTkpIMPv")
        fieldMappings(52) = New TTXFieldMapping("Age3rdMonthMom3MonPartEverBFCurBFInComp", "Age3rdMonthMom3MonPartEverBFCurBFInComp")

        Me.TTXFieldMappings = fieldMappings
    End Sub
End Class

''' <summary>
''' Supplemental summary mapping: agency, service site, risk factor and WIC status, each followed by
''' its description, then counts per age range, a state WIC id and a report total.
''' </summary>
Public Class SummaryStatisticsSupplementalReportMapping
    Inherits WIC.Reporting.TTXTableMapping

    Public Sub New()
        MyBase.New("SummaryStatisticsSupplemental", "SummaryStatisticsSupplementalListItem")

        ' (20) gives 21 elements for the 21 assignments at indices 0 to 20.
        Dim fieldMappings(20) As TTXFieldMapping

        ' Only the first two pairs rename, LocalAgencyID to AgencyId and LocalAgencyDesc to
        ' AgencyDesc, the same renaming the breastfeeding mapping uses; every later pair repeats
        ' one name.
        fieldMappings(0) = New TTXFieldMapping("LocalAgencyID", "AgencyId")
        fieldMappings(1) = New TTXFieldMapping("LocalAgencyDesc", "AgencyDesc")
        fieldMappings(2) = New TTXFieldMapping("ServiceSiteID", "ServiceSiteId")
        fieldMappings(3) = New TTXFieldMapping("ServiceSiteDesc", "ServiceSiteDesc")
        fieldMappings(4) = New TTXFieldMapping("RiskFactor", "RiskFactor")
        fieldMappings(5) = New TTXFieldMapping("RiskFactorDesc", "RiskFactorDesc")
        fieldMappings(6) = New TTXFieldMapping("WicStatus", "WicStatus")
        fieldMappings(7) = New TTXFieldMapping("WicStatusDesc", "WicStatusDesc")
        fieldMappings(8) = New TTXFieldMapping("Age12Months", "Age12Months")
        fieldMappings(9) = New TTXFieldMapping("Age12To18Months", "Age12To18Months")
        fieldMappings(10) = New TTXFieldMapping("Age18To24Months", "Age18To24Months")
        fieldMappings(11) = New TTXFieldMapping("Age24To30Months", "Age24To30Months")
        fieldMappings(12) = New TTXFieldMapping("Age30To36Months", "Age30To36Months")
        fieldMappings(13) = New TTXFieldMapping("Age36To48Months", "Age36To48Months")
        fieldMappings(14) = New TTXFieldMapping("Age48To60Months", "Age48To60Months")
        fieldMappings(15) = New TTXFieldMapping("Age15Years", "Age15Years")
        fieldMappings(16) = New TTXFieldMapping("Age15To18Years", "Age15To18Years")
        fieldMappings(17) = New TTXFieldMapping("Age18To35Years", "Age18To35Years")
        fieldMappings(18) = New TTXFieldMapping("Age35Years", "Age35Years")
        fieldMappings(19) = New TTXFieldMapping("StateWICID", "StateWICID")
        ' ReportTotal fills the last slot, index 20, so adding another field needs the bound in
        ' the Dim above raised to 21.
        fieldMappings(20) = New TTXFieldMapping("ReportTotal", "ReportTotal")

        Me.TTXFieldMappings = fieldMappings
    End Sub
End Class
