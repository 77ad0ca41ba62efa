Partial Class frmPrescreenApplicant
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Friend WithEvents btnSameAsResidence As System.Windows.Forms.Button
    Friend WithEvents txtComment2 As System.Windows.Forms.TextBox
    Friend WithEvents lblTelephone1 As System.Windows.Forms.Label
    Friend WithEvents txtComment1 As System.Windows.Forms.TextBox
    Friend WithEvents lblComment2 As System.Windows.Forms.Label
    Friend WithEvents lblComment1 As System.Windows.Forms.Label
    Friend WithEvents lblTelephone2 As System.Windows.Forms.Label
    Friend WithEvents cboClinicAssigned As System.Windows.Forms.ComboBox
    Friend WithEvents lblClinicAssigned As System.Windows.Forms.Label
    Friend WithEvents grpHouseholdLanguage As WIC.Windows.Common.GroupBox
    Friend WithEvents chkNeedInterpreter As System.Windows.Forms.CheckBox
    Friend WithEvents chkLanguage2Spoken As System.Windows.Forms.CheckBox
    Friend WithEvents chkLanguage2Read As System.Windows.Forms.CheckBox
    Friend WithEvents chkLanguage1Spoken As System.Windows.Forms.CheckBox
    Friend WithEvents chkLanguage1Read As System.Windows.Forms.CheckBox
    Friend WithEvents cboLanguage2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboLanguage1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblLanguage2 As System.Windows.Forms.Label
    Friend WithEvents lblLanguage1 As System.Windows.Forms.Label
    Friend WithEvents grpIncomeCalculator As System.Windows.Forms.GroupBox
    Friend WithEvents cboCorrespondencePreference As System.Windows.Forms.ComboBox
    Friend WithEvents lblCorrespondencePreference As System.Windows.Forms.Label
    Friend WithEvents lblResidenceState As System.Windows.Forms.Label
    Friend WithEvents uccDateOfBirth As WIC.Windows.Common.HaloSafe.UltraCalendarCombo
    Friend WithEvents txtResidenceAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtMailingAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtMailingCity As System.Windows.Forms.TextBox
    Friend WithEvents txtMiddleInitial As System.Windows.Forms.TextBox
    Friend WithEvents umeResidenceZip As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeResidenceState As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeTelephone1 As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeTelephone2 As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeMailingState As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeMailingZip As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents chkAppHasVOCDoc As System.Windows.Forms.CheckBox
    Friend WithEvents uccVOCCertEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents cboStaffMember As System.Windows.Forms.ComboBox
    Friend WithEvents lblStaffMember As System.Windows.Forms.Label
    Friend WithEvents cboWICCategory As System.Windows.Forms.ComboBox
    Friend WithEvents lblWicCategory As System.Windows.Forms.Label
    Friend WithEvents rdoReturnToParticipantList As System.Windows.Forms.RadioButton
    Friend WithEvents umeIncomeCalculator As Infragistics.Win.Misc.UltraButton
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ucboHeardAboutWIC As WIC.Windows.Common.HaloSafe.UltraCombo
    Friend WithEvents btnInitialContact As System.Windows.Forms.Button
    Friend WithEvents grpAuthorizedRepresentative As System.Windows.Forms.GroupBox
    Friend WithEvents lblAuthRepLast As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtAuthRepLast As System.Windows.Forms.TextBox
    Friend WithEvents ucboRelationshipRepresentative As WIC.Windows.Common.HaloSafe.UltraCombo
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel

End Class
