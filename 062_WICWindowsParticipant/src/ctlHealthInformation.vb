' Declares the state of a participant health-information user control built on
' ctlParticipantControlBase. It holds Windows Forms and Infragistics controls arranged in mother,
' state WIC, feeding, birth, cigarette, multivitamin and pregnancy groups, plus a few private
' fields for WIC status, linking, service site and certification kind. Named constants fix code
' strings for smoking change and ever-breastfed answers, numeric limits for weight, height and
' gestation, and caption texts. A ReadonlyTabFocus event lets subscribers be notified.
Imports DRALENIA.BPDS
Imports WIC.Windows.Common

Imports WIC.Reporting
Imports WIC.Windows.Reporting

Imports WIC.Participant.BusinessObjects
Imports WIC.Participant.ServiceAgents
Imports WIC.Utilities
Imports WIC.Windows.Participant.WicFilesArchiveViewer
Imports WIC.Calendar
Imports WIC.Windows.Common.HaloSafe


''' <summary>
''' Displays a health information
''' </summary>
''' <remarks></remarks>
Partial Public Class ctlHealthInformation
    Inherits ctlParticipantControlBase

#Region "Fields"

    ''' <summary>
    ''' By Windows Forms convention this container holds non-visual components so they are disposed
    ''' together with the control.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets any handler declared with a Handles clause on these fields attach
    ''' automatically, so assigning a new instance to one of them moves its handlers to that
    ''' instance.
    ''' </summary>
    Friend WithEvents pnlChild As System.Windows.Forms.Panel
    Friend WithEvents grpMotherInfo As WIC.Windows.Common.GroupBox
    Friend WithEvents grpWICInfo As WIC.Windows.Common.GroupBox
    Friend WithEvents btnLinkedParticipant As System.Windows.Forms.Button
    Friend WithEvents lblMotherBirthDate As System.Windows.Forms.Label
    Friend WithEvents grpFeedingInfo As WIC.Windows.Common.GroupBox
    Friend WithEvents lblBreastfeedStartDate As System.Windows.Forms.Label
    Friend WithEvents lblDateSolidsWereIntroduced As System.Windows.Forms.Label
    Friend WithEvents lstBreastfeedReasonsStopped As System.Windows.Forms.ListBox
    Friend WithEvents grpEverBreastfed As WIC.Windows.Common.GroupBox
    Friend WithEvents radEverBreastFedUnknown As System.Windows.Forms.RadioButton
    Friend WithEvents radEverBreastFedNo As System.Windows.Forms.RadioButton
    Friend WithEvents radEverBreastFedYes As System.Windows.Forms.RadioButton
    Friend WithEvents cboBreastfeedamount As System.Windows.Forms.ComboBox
    Friend WithEvents chkBreastfeedingNow As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblDateSupplementalFeedingBegan As System.Windows.Forms.Label
    Friend WithEvents lblBreastfeedReasonsStopped As System.Windows.Forms.Label
    Friend WithEvents lblBreastfeedEndDate As System.Windows.Forms.Label
    Friend WithEvents lblBreastfeedAmount As System.Windows.Forms.Label
    Friend WithEvents lblDateBreastfeedingVerified As System.Windows.Forms.Label
    Friend WithEvents grpBirthInfo As WIC.Windows.Common.GroupBox
    Friend WithEvents umeBirthHeight8ths As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeBirthHeightIn As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeBirthWeightOzs As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeBirthWeightLbs As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblBirthHeight8ths As System.Windows.Forms.Label
    Friend WithEvents lblBirthHeightIn As System.Windows.Forms.Label
    Friend WithEvents lblBirthWeightOzs As System.Windows.Forms.Label
    Friend WithEvents lblBirthWeightLbs As System.Windows.Forms.Label
    Friend WithEvents cboBirthFacility As System.Windows.Forms.ComboBox
    Friend WithEvents lblBirthFacility As System.Windows.Forms.Label
    Friend WithEvents lblBirthHeight As System.Windows.Forms.Label
    Friend WithEvents lblBirthWeight As System.Windows.Forms.Label
    Friend WithEvents lblPrenatalCheckUpMonthYear As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnlWomen As System.Windows.Forms.Panel
    Friend WithEvents grpCigaretteUsage As WIC.Windows.Common.GroupBox
    Friend WithEvents umeCigarettesPerDayCurrent As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents cboSmokingChange As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmokingChange As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents grpMultivitaminConsumption As WIC.Windows.Common.GroupBox
    Friend WithEvents lblDuringPregnancy As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMonthPriorToPregnancy As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents grpCurrentPregnancyInformation As WIC.Windows.Common.GroupBox
    Friend WithEvents umePrePregnancyWeight As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeDatePrenatalCareBegan As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents chkPlanedCSection As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblExpectedDelivery As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPrePregnancyWeight As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAgeAtConceptionText As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblLMPStartDate As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkExpectingMultipleBirths As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents grpPreviousPregnancyInformation As WIC.Windows.Common.GroupBox

    Friend WithEvents chkCurrentlyBFChildPregnancy As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkLiveBirth18MonthsPreg As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkLiveBirth18Months As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ucboTVVideoViewing As UltraCombo
    Friend WithEvents ucboHouseholdSmokingPregnancy As UltraCombo
    Friend WithEvents ucboHouseholdSmokingPostpartum As UltraCombo
    Friend WithEvents ucboHouseholdSmokingChild As UltraCombo

    ''' <summary>
    ''' String fields start as Nothing and Boolean fields as False until assigned, so readers of
    ''' these must handle those defaults.
    ''' </summary>
    Private mWicStatusCode As String
    Private mFlagLinkParticipant As Boolean
    Private mServiceSite As WIC.Utilities.ServiceSite
    Private mIsVocCertification As Boolean
    Private mWicStatus As String

#End Region

#Region "Constants"

    ''' <summary>
    ''' 280 days is 40 weeks, and the negative form steps backward when added to a date, so a date
    ''' plus -280 days lands 40 weeks earlier; LMPStartDays is the same span as a positive count.
    ''' </summary>
    Private Const LMPDays As Integer = -280
    Private Const LMPStartDays As Integer = 280
    ''' <summary>
    ''' Seven is the length of a two-digit month, the Slash separator and a four-digit year, as in
    ''' 05/2020.
    ''' </summary>
    Private Const ValidMonthYearLength As Integer = 7
    Private Const WICMotherMinimumAge As Integer = 10
    ''' <summary>
    ''' Smoking-change codes are strings, so they match only by exact text and a value such as "02"
    ''' would not equal StoppedSmoking; no code "3" is defined here.
    ''' </summary>
    Private Const StoppedSmoking As String = "2"
    Private Const DecreasedSmoking As String = "1"
    Private Const StartedSmoking As String = "4"
    Private Const IncreasedSmoking As String = "5"
    Private Const DidNotStopSmoking As String = "0"
    Private Const NotSmokingApplicable As String = "8"
    ''' <summary>
    ''' 315 days equals 45 weeks times 7, the same span as MaximumGestationWeeks expressed in days.
    ''' </summary>
    Private Const WeekDays45 As Integer = 315
    Private Const UnknownOrRefused As String = "9"
    ''' <summary>
    ''' The three ever-breastfed codes are single letters, and there are as many of them as there
    ''' are radio buttons in grpEverBreastfed.
    ''' </summary>
    Private Const HasBreastfed As String = "Y"
    Private Const HasNotBreastfed As String = "N"
    Private Const BreastfedUnknown As String = "U"
    ''' <summary>
    ''' Inclusive-looking limits: MinimumIns and MaximumIns allow 1 to 99, which fits a two-digit
    ''' inch entry.
    ''' </summary>
    Private Const MaximumLbs As Integer = 40
    Private Const MinimumIns As Integer = 1
    Private Const MaximumIns As Integer = 99
    Private Const MinimumGestationWeeks As Integer = 1
    Private Const MaximumGestationWeeks As Integer = 45
    Private Const NotApplicable As String = "4"
    ''' <summary>
    ''' Display text rather than a code, unlike the neighbouring constants.
    ''' </summary>
    Private Const ExclusivelyBreastfeeding As String = "Fully Breastfeeding"
    Private Const NotApplicableText As String = "N/A"
    Private Const MessageCaption As String = "Health Information"
    ''' <summary>
    ''' As a numeric format string "000" pads to three digits, so 7 formats as "007" and 42 as
    ''' "042", while 1234 keeps all four digits.
    ''' </summary>
    Private Const Valid3DigitFormat As String = "000"
    Private Const Years As String = "Years"
    Private Const Slash As String = "/"
    ''' <summary>
    ''' The three caption texts share the prefix "State WIC Information" and differ only in the link
    ''' suffix: one-way, none, or two-way.
    ''' </summary>
    Private Const StateWICInformationOneWayLink As String = "State WIC Information **One-Way Link**"
    Private Const StateWICInformationWithNoLink As String = "State WIC Information"
    Private Const StateWICInformationTwoWayLink As String = "State WIC Information **Two-Way Link**"

#End Region

#Region "Events"

    ''' <summary>
    ''' RaiseEvent on this event does nothing when no handler is attached, so raising it needs no
    ''' null check; handlers must match the ReadonlyTabFocusEventHandler delegate signature.
    ''' </summary>
    Public Event ReadonlyTabFocus As ReadonlyTabFocusEventHandler

#End Region

End Class
