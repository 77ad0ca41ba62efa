Partial Class frmParticipantFolder
    Inherits DRALENIA.BPDS.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    Friend WithEvents tbbExit As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbParticipantFolder As System.Windows.Forms.ToolBar
    Friend WithEvents tbExit As System.Windows.Forms.ToolBar
    Friend WithEvents tbbCertification As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbIssueChecks As System.Windows.Forms.ToolBarButton
    Friend WithEvents imgLstChecksTreeView As System.Windows.Forms.ImageList
    Friend WithEvents imgLstFoodPrescriptionTreeView As System.Windows.Forms.ImageList
    Friend WithEvents imgLstRiskFactorsTreeView As System.Windows.Forms.ImageList
    Friend WithEvents imgNutritionEduContactsTreeView As System.Windows.Forms.ImageList
    Friend WithEvents mnuParticipantFolder As System.Windows.Forms.MainMenu
    Friend WithEvents miToggleParticipantOnsite As System.Windows.Forms.MenuItem
    Friend WithEvents miScheduleAppointment As System.Windows.Forms.MenuItem
    Friend WithEvents miPrintParticipantAppointmentSchedule As System.Windows.Forms.MenuItem
    Friend WithEvents miBreastfeedingPeerCounselorContacts As System.Windows.Forms.MenuItem
    Friend WithEvents miGeneratePendingTerminateNotice As System.Windows.Forms.MenuItem
    Friend WithEvents miManuallyTerminateParticipant As System.Windows.Forms.MenuItem
    Friend WithEvents miReinstateTerminatedParticipant As System.Windows.Forms.MenuItem
    Friend WithEvents miManageNotes As System.Windows.Forms.MenuItem
    Friend WithEvents miManageAlerts As System.Windows.Forms.MenuItem
    Friend WithEvents miPrintParticipantSummary As System.Windows.Forms.MenuItem
    Friend WithEvents miCloseParticipantFolder As System.Windows.Forms.MenuItem
    Friend WithEvents miIssueChecks As System.Windows.Forms.MenuItem
    Friend WithEvents miParticipantSearch As System.Windows.Forms.MenuItem
    Friend WithEvents miWaitingList As System.Windows.Forms.MenuItem
    Friend WithEvents miSystemOutputs As System.Windows.Forms.MenuItem
    Friend WithEvents miSystemTools As System.Windows.Forms.MenuItem
    Friend WithEvents miExit As System.Windows.Forms.MenuItem
    Friend WithEvents miDocuments As System.Windows.Forms.MenuItem
    Friend WithEvents miLabels As System.Windows.Forms.MenuItem
    Friend WithEvents miReports As System.Windows.Forms.MenuItem
    Friend WithEvents miClearOnsiteList As System.Windows.Forms.MenuItem
    Friend WithEvents miChangePassword As System.Windows.Forms.MenuItem
    Friend WithEvents miSelectClinic As System.Windows.Forms.MenuItem
    Friend WithEvents miSetDefaultPrinters As System.Windows.Forms.MenuItem
    Friend WithEvents miCertificationSeparator As System.Windows.Forms.MenuItem
    Friend WithEvents miChangeHouseholdIdSeparator As System.Windows.Forms.MenuItem
    Friend WithEvents tbbParticipantSearch As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbSystemOutputs As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbSystemTools As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbToggleApplicantParticipantOnsite As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbScheduleParticipantAppointment As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbMidCertificationAssessment As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbCloseParticipantFolder As System.Windows.Forms.ToolBarButton
    Friend WithEvents sbParticipantFolder As System.Windows.Forms.StatusBar
    Friend WithEvents sbpStatus As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbpCurrentDateTime As System.Windows.Forms.StatusBarPanel
    Friend WithEvents miReprintChecksForCustodyChange As System.Windows.Forms.MenuItem
    Friend WithEvents miAddReplaceSetOfChecks As System.Windows.Forms.MenuItem
    Friend WithEvents miHelpOnScreen As System.Windows.Forms.MenuItem
    Friend WithEvents miWicHelpTopics As System.Windows.Forms.MenuItem
    Friend WithEvents miAboutWic As System.Windows.Forms.MenuItem
    Friend WithEvents miChangeHouseholdId As System.Windows.Forms.MenuItem

#End Region

End Class
