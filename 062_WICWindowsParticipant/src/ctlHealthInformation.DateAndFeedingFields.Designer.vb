Partial Class ctlHealthInformation
    Inherits WIC.Windows.Participant.ctlParticipantControlBase

    Friend WithEvents GroupBox1 As WIC.Windows.Common.GroupBox
    Friend WithEvents umeGestationWeeks As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblGestationWeeks As System.Windows.Forms.Label
    Friend WithEvents lblWeeksDaysGestation As System.Windows.Forms.Label
    Friend WithEvents chkBFBeyondOneYear As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Public WithEvents uccDateBreastfeedingVerified As WIC.Windows.Common.CalendarControl
    Friend WithEvents uccFoodPkg3VerifiedChild As WIC.Windows.Common.CalendarControl
    Friend WithEvents uccMotherBirthDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents uccBreastfeedEndDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents uccBreastfeedStartDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents uccDateSolidsWereIntroduced As WIC.Windows.Common.CalendarControl
    Friend WithEvents uccDateSupplementalFeedingBegan As WIC.Windows.Common.CalendarControl
    Friend WithEvents uccFoodPkg3VerifiedPregnancy As WIC.Windows.Common.CalendarControl
    Friend WithEvents uccLMPStartDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents uccExpectedDeliveryDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents uccExpectedDeliveryPostpartum As WIC.Windows.Common.CalendarControl
    Friend WithEvents uccLMPStartDatePostpartum As WIC.Windows.Common.CalendarControl
    Friend WithEvents uccHospitalDischargeDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents uccActualDeliveryDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents uccFoodPkg3Verified As WIC.Windows.Common.CalendarControl
    Friend WithEvents grpHealthInformation As System.Windows.Forms.GroupBox
    Friend WithEvents lblHouseholdSmokingChild As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTVVideoViewing As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBMITextPP As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBMIValuePP As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblHouseholdSmokingPregnancy As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblHouseholdSmokingPostpartum As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents uccBFVerifiedDatePregnancy As WIC.Windows.Common.CalendarControl
    Friend WithEvents lblDateBFVerified As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkCurrentlyBFInfantPregnancy As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cboBFAmtDuringPreg As System.Windows.Forms.ComboBox
    Friend WithEvents lblBFAmount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkUnknownBirthCriteria As System.Windows.Forms.CheckBox
End Class
