Partial Class frmParticipantList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents tbbSeparator As System.Windows.Forms.ToolBarButton
    Friend WithEvents radAppointmentsForToday As System.Windows.Forms.RadioButton
    Friend WithEvents miCreateNewMember As System.Windows.Forms.MenuItem
    Friend WithEvents miOpenParticipantFolder As System.Windows.Forms.MenuItem
    Friend WithEvents miMarkAppointmentKept As System.Windows.Forms.MenuItem
    Friend WithEvents miLabels As System.Windows.Forms.MenuItem
    Friend WithEvents miReports As System.Windows.Forms.MenuItem
    Friend WithEvents miClearOnsiteList As System.Windows.Forms.MenuItem
    Friend WithEvents miChangePassword As System.Windows.Forms.MenuItem
    Friend WithEvents miSelectClinic As System.Windows.Forms.MenuItem
    Friend WithEvents miSetDefaultPrinters As System.Windows.Forms.MenuItem
    Friend WithEvents miCreateNewHousehold As System.Windows.Forms.MenuItem
    Friend WithEvents txtMiddleInitial As System.Windows.Forms.TextBox
    Friend WithEvents miFileSeparator As System.Windows.Forms.MenuItem
    Friend WithEvents miParticipantListSeparator As System.Windows.Forms.MenuItem
    Friend WithEvents miCreateMemberSeparator As System.Windows.Forms.MenuItem
    Friend WithEvents miHelpSeparator As System.Windows.Forms.MenuItem
    Friend WithEvents lblSocialSecurityNumber As System.Windows.Forms.Label
    Friend WithEvents umeSocialSecurityNumber As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents sbpStatus As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbpCurrentDateTime As System.Windows.Forms.StatusBarPanel
    Friend WithEvents miMissedAppointmentsFollowup As System.Windows.Forms.MenuItem
    Friend WithEvents uccDateOfBirth As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents mnuLocalAgencyOutreach As System.Windows.Forms.MenuItem
    Friend WithEvents ParticipantListTimer As System.Windows.Forms.Timer
    Friend WithEvents tbbBuildMasterCalendar As System.Windows.Forms.ToolBarButton
    Friend WithEvents miPartcipantInvestigationResults As System.Windows.Forms.MenuItem
    Friend WithEvents miAssignedCaseload As System.Windows.Forms.MenuItem
    Friend WithEvents miBuildMasterCalendar As System.Windows.Forms.MenuItem
    Friend WithEvents miClinicCaseLoad As System.Windows.Forms.MenuItem
    Friend WithEvents miCountyCaseLoad As System.Windows.Forms.MenuItem
    Friend WithEvents miCalculateEligibleCaseLoad As System.Windows.Forms.MenuItem
    Friend WithEvents miManageConsignedBreastpumps As System.Windows.Forms.MenuItem
    Friend WithEvents miInventoryMgmt As System.Windows.Forms.MenuItem
    Friend WithEvents miRecordReplacementItem As System.Windows.Forms.MenuItem
    Friend WithEvents miManageInventory As System.Windows.Forms.MenuItem
    Friend WithEvents miManageOrders As System.Windows.Forms.MenuItem
    Friend WithEvents miBreastfeedingInventory As System.Windows.Forms.MenuItem
    Friend WithEvents miManufacturerList As System.Windows.Forms.MenuItem
    Friend WithEvents miManufacturerBrandList As System.Windows.Forms.MenuItem
    Friend WithEvents miMBTList As System.Windows.Forms.MenuItem
    Friend WithEvents miSupplierList As System.Windows.Forms.MenuItem
    Friend WithEvents tbbCountyCaseload As System.Windows.Forms.ToolBarButton
    Friend WithEvents miProductList As System.Windows.Forms.MenuItem
    Friend WithEvents tbbAssignedCaseload As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbInitialContact As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbClinicCaseload As System.Windows.Forms.ToolBarButton
    Private WithEvents miFoodInstrumentDisposition As System.Windows.Forms.MenuItem
    Private WithEvents miEBTFoodInstrumentDisposition As System.Windows.Forms.MenuItem
	Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
