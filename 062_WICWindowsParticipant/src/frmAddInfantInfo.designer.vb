Imports WIC.Windows.Common.HaloSafe

Partial Class frmAddInfantInfo
	Inherits DRALENIA.BPDS.Windows.Forms.Form

	Friend WithEvents radEverBreastFedNo As RadioButton
	Friend WithEvents radEverBreastFedUnknown As System.Windows.Forms.RadioButton
	Friend WithEvents cboBreastfeedAmount As ComboBox
    Friend WithEvents uccBreastfeedingVerifiedDate As UltraCalendarCombo
    Friend WithEvents uccBreastfeedingEndDate As WIC.Windows.Common.HaloSafe.UltraCalendarCombo
    Friend WithEvents uccDateOfSupplementalFeeding As WIC.Windows.Common.HaloSafe.UltraCalendarCombo
    Friend WithEvents lstBreastfeedReasonStopped As ListBox
    Friend WithEvents lblBreastfeedBeganDate As Label
    Friend WithEvents uccBreastfeedingBeganDate As WIC.Windows.Common.HaloSafe.UltraCalendarCombo
    Friend WithEvents uccDateSolidsIntroduced As WIC.Windows.Common.HaloSafe.UltraCalendarCombo
    Friend WithEvents lblDateSolidsIntroduced As Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents chkInfantInFosterCare As System.Windows.Forms.CheckBox
End Class
