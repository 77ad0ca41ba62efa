''' <summary>
''' Names 51 kinds of activity description with Integer values 0 through 50, one value per member,
''' with no gaps and no two members sharing a value, so each number converts back to exactly one
''' name. Code that holds these as plain integers would read a renumbered member as a different
''' kind, so appending a new kind at 51 leaves every existing number unchanged.
''' InventoryAuditComplete is the only member without the adt prefix, so a search or filter on that
''' prefix misses it.
''' </summary>
Public Enum ActivityDescriptionTypeEnum As Integer
    adtLogApplicant = 0
    adtFollowupComplianceBuy = 1
    adtFollowupComplianceBuyReturned = 2
    adtVendorAppWiz = 3
    adtDenial = 4
    adtMonitoringVisit = 5
    adtTechAssist = 6
    adtStampIssuance = 7
    adtLetterSent = 8
    adtViolationFound = 9
    adtSanctionAssessed = 10
    adtProbation = 11
    adtSigurePageReturned = 12
    adtSecialTraining = 13
    adtApprovedChecks = 14
    adtFinalDisposition = 15
    adtApprovedChecksAdjusted = 16
    adtApprovedChecksNotApproved = 17
    adtAppeal = 18
    adtDisqulification = 19
    adtFineCollected = 20
    adtFirstDenyLetterReturned = 21
    adtRescheduledHearingDate = 22
    adtCompliantResolved = 23
    adtSpecialTrainingAttended = 24
    adtSecondDenyLetterReturned = 25
    adtStampReturned = 26
    adtTerminateStamp = 27
    adtNewVendorTrainingScheduled = 28
    adtAnnualTrainingScheduled = 29
    adtOrientationTrainingScheduled = 30
    adtNewVendorTrainingAttended = 31
    adtVendorAnnualTrainingAttended = 32
    adtOrientationTrainingAttended = 33
    adtGroupAnnualTrainingScheduled = 34
    adtGroupAnnualTrainingAttended = 35
    adtGroupOrientationTrainingScheduled = 36
    adtGroupOrientationTrainingAttended = 37
    adtGroupNewVendorTrainingSheduled = 38
    adtGroupNewVendorTrainingAttended = 39
    adtComplianceBuyListChecks = 40
    adtReinstate = 41
    adtRefresherTrainingScheduled = 42
    adtRefresherTrainingScheduledAttended = 43
    adtWICOrientationTrainingScheduled = 44
    adtWICOrientationTrainingAttended = 45
    adtSiteVisitTrainingScheduled = 46
    adtSiteVisitTrainingAttended = 47
    adtPendingDisqualification = 48
    adtWaitingListCaption = 49
    InventoryAuditComplete = 50

End Enum
