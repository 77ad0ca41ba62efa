Imports Infragistics.Win.UltraWinTree
Imports Wic.CertGuidedScript
Imports Wic.Shared.Constants
Imports Infragistics.Win.UltraWinGrid
Imports Wic.Reports.TransactionCertificate
Imports Infragistics.Win.UltraWinSchedule
Imports Wic.Windows.Common
Imports Wic.Windows.FoodInstruments
Imports Wic.Shared.Enumerations
Imports Wic.Windows.Calendar
Imports Wic.Windows.Reports.Views
Imports Wic.Reports
Imports Wic.Reports.PrimaryEntity.ByEnrollingClinic
Imports Wic.Reports.ByStateAgency
Imports Wic.Windows.Participant
Imports Wic.Windows.EnrollmentCheckin
Imports Wic.Windows.Breastfeeding
Imports Wic.Entities.Inventory.Views
Imports Wic.Shared
Imports Wic.Shared.Entities.BreastfeedingDeterminationSources
Imports Wic.Entities.Participant
Imports Wic.Utilities
Imports Wic.Security
Imports Wic.LocalCache
Imports Wic.Shared.Entities.CSFPPoverty
Imports Wic.Shared.WicEnumerations
Imports Wic.Windows.Inventory.Views
Imports Wic.StateAgency
Imports EntitySrvcs = Wic.Entities.Participant.Services
Imports Wic.Windows.Reporting
Imports BpdsReports = Wic.Reports.Reports

' ReSharper disable RedundantUsingDirective
Imports Wic.MailMerge
' ReSharper restore RedundantUsingDirective

Partial Class frmParticipantFolder
	Inherits DRALENIA.BPDS.Windows.Forms.Form


#Region "UI Controls"
    Friend WithEvents miSeparator As System.Windows.Forms.MenuItem
    Friend WithEvents miVocDocumentSeparator As System.Windows.Forms.MenuItem
    Friend WithEvents miFile As System.Windows.Forms.MenuItem
    Friend WithEvents miParticipantActivities As System.Windows.Forms.MenuItem
    Friend WithEvents miCheckManagement As System.Windows.Forms.MenuItem
    Friend WithEvents miHelp As System.Windows.Forms.MenuItem
    Friend WithEvents ParticipantFolderTimer As System.Windows.Forms.Timer
    Friend WithEvents tbbPrintSummary As System.Windows.Forms.ToolBarButton
    Friend WithEvents miBreastfeeding As System.Windows.Forms.MenuItem
    Friend WithEvents miItemIssuanceHistory As System.Windows.Forms.MenuItem
    Friend WithEvents miIssueBreastfeedingItems As System.Windows.Forms.MenuItem
    Friend WithEvents miManageBFInventory As System.Windows.Forms.MenuItem
    Friend WithEvents miManufacturerList As System.Windows.Forms.MenuItem
    Friend WithEvents miManufacturerBrandList As System.Windows.Forms.MenuItem
    Friend WithEvents miBrandType As System.Windows.Forms.MenuItem
    Friend WithEvents miProductList As System.Windows.Forms.MenuItem
    Friend WithEvents miDocumentImaging As System.Windows.Forms.MenuItem
    Friend WithEvents miScanDocument As System.Windows.Forms.MenuItem
    Friend WithEvents miViewScannedDocuments As System.Windows.Forms.MenuItem
    Friend WithEvents miBFInventoryReports As System.Windows.Forms.MenuItem
    Friend WithEvents CtlDemographics As ctlDemographics
    Friend WithEvents CtlImmunizations As CtlImmunizations
    Friend WithEvents CtlHtWtBlood As ctlHtWtBlood
    Friend WithEvents CtlFoodPrescription As ctlFoodPrescription
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents ctlRiskFactors As ctlRiskFactors
    Friend WithEvents CtlHealthInformation As ctlHealthInformation
    Friend WithEvents ctlNutritionContact As ctlNutritionContact
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents ctlReferrals As ctlReferrals
    Friend WithEvents umeIncomeCalculator As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ctlIncomeHistory As ctlIncomeHistory
    Friend WithEvents lblAddIcome As System.Windows.Forms.Label
    Friend WithEvents CtlFIHistory As ctlFIHistory
    Friend WithEvents CtlAppointments As ctlAppointments
    Friend WithEvents upcAppointments As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents utcParticipantFolder As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents upcDemographics As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents upcImmunization As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents upcHeightWeightBlood As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents upcFoodPrescription As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents upcRiskFactors As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents upcHealthInformation As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents upcNutritionEducation As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents upcReferrals As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents upcIncomeHistory As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents upcChecksHistory As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents uscPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents miVoidChecks As System.Windows.Forms.MenuItem
    Friend WithEvents miMarkChecksAsLostStolen As System.Windows.Forms.MenuItem
    Friend WithEvents miProduceVocDocument As System.Windows.Forms.MenuItem
    Friend WithEvents miWorkWithAnotherHouseholdMember As System.Windows.Forms.MenuItem
    Friend WithEvents miReviewCpaDeterminedFollowupInformation As System.Windows.Forms.MenuItem
#End Region

End Class
