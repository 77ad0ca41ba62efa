' Backs the state office's report picker form. It holds the controls of the form, the agency and
' user the form works for, and a large set of string constants that give each report a list name,
' a one-sentence description, a group name and a dialog caption. Lookup helpers read the local
' reference data cache for an agency or county name, or for whether any service site issues EBT or
' direct-distribution benefits. Each helper creates a new LocalReferenceData and fetches its table
' again on every call. Dialog helpers set a title, a report type and, for breast pump reports, the
' user name on a modal report dialog, then dispose it once it closes. GetReportStrings must run
' before the four run-time title and description fields are read, because they stay Nothing until
' it does.
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports System.Windows.Forms

Imports WIC.Common
Imports WIC.Security

Imports WIC.Shared
Imports WIC.Reporting.Participant
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting

''' <summary>
''' Summary description for frmStateOfficeReportList.
''' </summary>
Partial Public Class frmStateOfficeReportList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Container for components created by the designer. Dispose releases it, and checks it for
    ''' Nothing first in case it was never assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets methods handle these controls' events through Handles clauses instead of
    ''' AddHandler calls. Every one of these fields is Nothing until the constructor builds the
    ''' form.
    ''' </summary>
    Friend WithEvents grpSelectReport As System.Windows.Forms.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    ''' <summary>
    ''' List view of the reports. Its three columns below are named for a report's name, its
    ''' description and its application grouping, which match the kinds of strings the constants in
    ''' this class hold.
    ''' </summary>
    Friend WithEvents lstReportSelection As System.Windows.Forms.ListView
    Friend WithEvents ColReportName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDescription As System.Windows.Forms.ColumnHeader
    Friend WithEvents colApplication As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Provides help content for the form's controls. Like the fields above, it exists only after
    ''' the constructor has run.
    ''' </summary>
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

#Region "Variables"
    Private mResourceManager As ResourceManager
    ''' <summary>
    ''' Agency the form reports on. As a String field it is Nothing until something assigns it.
    ''' </summary>
    Private mAgencyID As String
    ''' <summary>
    ''' User name that the breast pump report dialogs receive as their staff member name. If nothing
    ''' has set it, the dialogs receive Nothing.
    ''' </summary>
    Private mUserName As String
    ''' <summary>
    ''' Starts as False, the Boolean default, until something sets it.
    ''' </summary>
    Private mAgencyIDAnotherForm As Boolean
    Private Const MaxReportType As Integer = 100
#End Region

    ' Avery respective Label Codes
    Public Const Avery4013 As String = "4013"
    ''' <summary>
    ''' Public, so other forms and report code can use the same label format codes instead of
    ''' repeating the digits. The codes are strings, so they compare as text, not as numbers.
    ''' </summary>
    Public Const Avery5160 As String = "5160"
    Public Const Avery5163 As String = "5163"
    ''' <summary>
    ''' Caption for this form itself, apart from the per-report dialog captions defined below.
    ''' </summary>
    Private Const WindowTitle As String = "Generate Reports"

#Region "Constants"
    'Dialog Titles used for reports
    Private Const dlgBreastpumpIssuanceReportDialogTitle As String = "Generate Breastpump Issuance to Breastfeeding Counselors Report"
    ''' <summary>
    ''' Shorter caption for the plain issuance report. The caption just above it adds the
    ''' breastfeeding counselors wording.
    ''' </summary>
    Private Const dlgBreastpumpIssuanceReportDlgTitle As String = "Generate Breastpump Issuance Report"
    Private Const BreastpumpIssuanceReportDialogTitle As String = "Generate Breastpump Issuance to Breastfeeding Counselors Report"
    ''' <summary>
    ''' Group names that reports are filed under. Two of them are Public, so other classes can use
    ''' the same wording when they group reports.
    ''' </summary>
    Private Const ApplicationCaseloadReports As String = "Caseload Reports"
    Public Const ApplicationOperationReports As String = "Operations Reports"
    Private Const ApplicationNutritionreports As String = "Nutrition Reports"
    Private Const ApplicationEnrollmentReports As String = "EnrollmentReports"
    Private Const ApplicationFIReports As String = "Food Instrument Reports"
    Private Const ApplicationBreastPumpReports As String = "Breast Pump Reports"
    Private Const dlgEnrollmentMonthlyTitle As String = "Generate Enrollment Monthly Report"
    Public Const ApplicationBreatpumpCounsellorReports As String = "Breastfeeding Peer Counselor Reports"

    'Constants for Referrals from WIC to Outside Agencies report
    Private Const ReferraltoOutsideAgencyItemText As String = "Referrals from WIC to Outside Agencies"
    ''' <summary>
    ''' Each report below has up to three strings: a short name, a one-sentence description, and a
    ''' caption beginning with "Generate" for the dialog that produces it. Not every report defines
    ''' all three.
    ''' </summary>
    Private Const ReferraltoOutsideAgencySubItemText As String = "A report showing a summary of sources whom participants were referred to."
    ''' <summary>
    ''' GenerateReferralReport uses this as the caption of the agency report dialog it opens.
    ''' </summary>
    Private Const ReferraltoOutsideAgencyDialogTitle As String = "Generate Referrals from WIC to Outside Agencies Report"

    'Constants for How clients heard about WIC report
    Private Const HowHeardAboutItemText As String = "How Clients Heard About WIC"
    ''' <summary>
    ''' This report has a name and a description but no dialog caption of its own in this class.
    ''' </summary>
    Private Const HowHeardAboutSubItemText As String = "A report showing a summary of sources from which clients were referred to WIC."

    'Constants for waiting list report
    Private Const WaitingListItemText As String = "Waiting List Summary Report"
    Private Const WaitingListSubItemText As String = "A report showing a summary of applicants who are on the waiting list for WIC."

    'Constants for ineligibility summary report
    Private Const IneligibilitySummaryItem As String = "Ineligibility Summary Report"
    Private Const IneligibilitySummarySubItem As String = "A report showing a summary of applicants who are ineligible for WIC services."

    'Constants for number of clients issued food instruments
    Private Const ParticipantFIText As String = "Number of Participants Issued Food Instruments"
    Private Const ParticipantFISubItemText As String = "A report showing a month-by-month count of people who have been given a food instrument."
    ''' <summary>
    ''' Caption for this report's dialog, here named FormTitle rather than DialogTitle, though it
    ''' plays the same role.
    ''' </summary>
    Private Const ParticipantFIFormTitle As String = "Generate Number of Participants Issued Food Instruments"

    'Constants for Caseload Mgmt Projection System Report
    Private Const CaseloadManagementProjectionSystemText As String = "Caseload Management Projection System"
    Private Const CaseloadManagementProjectionSystemSubItemText As String = "A report that summarizes enrollment, participation, and redemption totals at the end of the issuance month."

    'Constants for Actual Enrollment versus Caseload Assigned
    Private Const ActualEnrollmentVsCaseloadAssignedText As String = "Actual Enrollment versus Caseload Assigned"
    Private Const ActualEnrollmentVsCaseloadAssignedSubItemText As String = "A report showing a monthly count of unduplicated enrollment for each county and municipality."
    ''' <summary>
    ''' Caption of the dialog for this report. Like the other DialogTitle constants, it repeats the
    ''' list name with "Generate" in front.
    ''' </summary>
    Private Const ActualEnrollmentVsCaseloadAssignedDialogTitle As String = "Generate Actual Enrollment versus Caseload Assigned"
    'MN Specific
    'Constants for Minority Health Disparity Survey Report
    Private Const MinorityHealthSurveyReportText As String = "Minority Health Disparity Survey"
    Private Const MinorityHealthSurveyReportSubItemText As String = "A report showing a summary of records that fall within the Fiscal year selected."
    Private Const MinorityHealthSurveyReportDialogTitle As String = "Generate Minority Health Disparity Survey"

    'Constants for Caseload assigned comparison - Enrollemt report
    Private Const CaseloadAssignCompEnrollText As String = "Caseload Assigned Comparison - Enrollment"
    Private Const CaseloadAssignCompEnrollSubItemText As String = "A report showing a month-by-month count of participants by priority who were eligible to receive WIC benefits during the reported month."

    'Constants for Reported Participation versus Caseload Assigned
    Private Const ReportedVsCaseloadAssignedText As String = "Reported Participation versus Caseload Assigned"
    Private Const ReportedVsCaseloadAssignedSubItemText As String = "A report showing a monthly count of unduplicated reported participation for each county and municipality."
    Private Const ReportedVsCaseloadAssignedDialogTitle As String = "Generate Reported Participation versus Caseload Assigned"

    'Constants for Caseload Assign Comparison-Redeemed-Reported Participation Report
    Private Const CaseloadAssignCompRptdText As String = "Caseload Assigned Comparison - Reported Participation"
    Private Const CaseloadAssignCompRptdSubItemText As String = "A report showing a month-by-month count of participants by priority who received WIC benefits during the reported month."
    Private Const CaseloadAssignCompRptdDialogTitle As String = "Generate Caseload Assigned Comparison - Reported Participation"

    'Constants - Reported Participation - Monthly Undplicated
    Private Const ReportedParticipation As String = "Reported Participation WIC - Monthly Unduplicated"
    ''' <summary>
    ''' Despite its name, this holds the dialog caption for the report above, not a second list
    ''' name.
    ''' </summary>
    Private Const ReportedParticipation1 As String = "Generate Reported Participation WIC - Monthly Unduplicated Report"
    Private Const ReportedParticipationSubItemText As String = "A report showing month-by-month count of people who were issued at least one food instrument."

    'Constants for Redeemed Participatio  - Monthly
    Private Const RedeemedParticipation As String = "Redeemed Participation WIC - Monthly Unduplicated"
    Private Const RedeemedParticipationSubItemText As String = "A report showing a month-by-month count of people who redeemed at least one food instrument."
    ''' <summary>
    ''' Caption of the dialog for the redeemed monthly unduplicated report, paired with the two
    ''' constants just above it.
    ''' </summary>
    Private Const RedeemedParticipationFormTitle As String = "Generate Redeemed Participation WIC - Monthly Unduplicated Report"

    'MO states
    ' Food Instrument Redeemedption
    Private Const FIRedemptionItemText As String = "Food Instrument Redemption"
    Private Const FIRedemptionSubItemText As String = "Report food instruments redeemed for a period"

    'Formula Usage
    Private Const FormulaUsageText As String = "Formula Usage"
    Private Const FormulaUsageSubItemText As String = "Report formula prescribed"

    'Income Eligibility
    Private Const IncomeEligibilityItemText As String = "Income Eligibility"
    Private Const IncomeEligibilitySubItemText As String = "Report income levels for participants"

    'Generate Pc20Xx file
    Private Const GeneratePC20XXText As String = "Generate PC20XX File"
    Private Const GeneratePC20XXSubText As String = "Generate the PC20XX file for the USDA"

    'Constants - Unduplicated Monthly Redeemed Participation Report
    Private Const UnduplicatedMonthlyRedemptionText As String = "Monthly Redemption Unduplicated"
    ''' <summary>
    ''' Same description text as RedeemedParticipationSubItemText. These are separate constants, so
    ''' changing one leaves the other as it is.
    ''' </summary>
    Private Const UnduplicatedMonthlyRedemptionSubItemText As String = "A report showing a month-by-month count of people who redeemed at least one food instrument."
    Private Const RedeemedParticipationMonthlyWindowTitle As String = "Generate Monthly Redemption Unduplicated Report"

    'Constants - Reported Participation - Monthly
    Private Const ReportedParticipationMonthly As String = "Reported Participation Monthly"
    ''' <summary>
    ''' Same text as ReportedParticipationSubItemText. Editing either one changes only the report
    ''' that uses it.
    ''' </summary>
    Private Const ReportedParticipationMonthlySubItemText As String = "A report showing a month-by-month count of people who were issued at least one food instrument."
    Private Const ReportedParticipationMonthlyDialogTitle As String = "Generate Reported Participation Monthly Report"
    'Constants for Reported Participation High-Risk Ouptreach Goal
    Private Const HighRiskOutreach As String = "Reported Participation High-Risk Outreach"
    ''' <summary>
    ''' Despite the Text suffix, this holds the description of the high-risk outreach report. The
    ''' list name is the constant just above it.
    ''' </summary>
    Private Const HighRiskOutreachText As String = "A report showing a month-by-month count of high-risk people who were issued at least one food instrument."
    Private Const HighRiskOutreachDialogTitle As String = "Generate Reported Participation High-Risk Outreach Report"

    'Constants - Redeemed Food Instrucments/Expeditures Report
    Private Const RdmdFIExpendituresReportText As String = "Redeemed Food Instruments/Expenditures"
    Private Const RdmdFIExpendituresSubItemText As String = "A report summary of Food Instrument redemption and disposition."
    Private Const RdmdFIExpendituresReportDialogTitle As String = "Generate Redeemed Food Instruments/Expenditures Report"

    'Participation Processing Statistics
    Private Const ParticipationProcStatsText As String = "Participation Processing Statistics"
    Private Const ParticipationProcStatsSubItemText As String = "A statistical report summary of enrollment totals, reported participation and redeemed participation."

    'Unduplicated Enrollment- Yearly Report
    Private Const UnduplicatedEnrollmentYearlyStateText As String = "Unduplicated Enrollment-Yearly (State Fiscal Year)"
    ''' <summary>
    ''' The three yearly enrollment variants differ only in the kind of year named in their titles:
    ''' state fiscal, federal fiscal or calendar. Their descriptions are word for word the same.
    ''' </summary>
    Private Const UnduplicatedEnrollmentYearlySubItemText As String = "A report showing a month-by-month comparison of active enrollees and participants served."
    'Constant for the Federal Fiscal Year reports
    Private Const UnduplicatedEnrollmentYearlyFederalText As String = "Unduplicated Enrollment-Yearly (Federal Fiscal Year)"
    Private Const UnduplicatedEnrollmentYearlyFederalSubItemText As String = "A report showing a month-by-month comparison of active enrollees and participants served."
    'Constant for the Calendar Year Unduplicated-Enrollment
    Private Const UnduplicatedEnrollmentYearlyCalendarText As String = "Unduplicated Enrollment-Yearly (Calendar Year)"
    Private Const UnduplicatedEnrollmentYearlyCalendarSubItemText As String = "A report showing a month-by-month comparison of active enrollees and participants served."

    'Enrollees by Age and Race/Ethnicity
    Private Const EnrolleesByAgeRaceReportText As String = "Enrollees by Age and Race/Ethnicity "
    Private Const EnrolleesByAgeRaceSubItemText As String = "A report showing an analysis of enrollees who are eligible to receive food instruments within a valid certification period."
    Private Const EnrollmentMonthlyReportText As String = "Enrollment Monthly"
    ''' <summary>
    ''' Description paired with EnrollmentMonthlyReportText. The enrollment monthly dialog caption
    ''' is defined earlier, among the group names.
    ''' </summary>
    Private Const EnrollmentMonthlyReportSubItemText As String = "A report showing a month-by-month count of people who are eligible to receive WIC benefits."
    'Enrollment Unduplicated - Yearly
    Private Const UnduplicatedEnrollmentYearlyText As String = "Enrollment Unduplicated-Yearly"
    Private Const UnduplicatedEnrollmentSubItemText As String = "A report showing a month-by-month count of people who are eligible to receive WIC benefits throughout the reported year."
    Private Const UndupReportedParticYearlyText As String = "Reported Participation Unduplicated-Yearly"
    ''' <summary>
    ''' Yearly reported participation description. It uses the same wording style as the enrollment
    ''' yearly description above it.
    ''' </summary>
    Private Const UndupReportedParticSubItemText As String = "A report showing a month-by-month count of participants who received WIC benefits throughout the reported year."
    'Constants - Unduplicated Monthly Redeemed Participation Report
    Private Const RdmdParticipationUndupYearlyReportText As String = "Redeemed Participation Unduplicated-Yearly"
    Private Const RdmdParticipationUndupYearlyReportSubItemText As String = "A report showing a month-by-month count of participants who received WIC benefits and redeemed at least one food instrument throughout the reported year."
    Private Const RdmdParticipationUndupYearlyReportDialogTitle As String = "Generate Redeemed Participation Unduplicated-Yearly Report"

    'Constants - Redeemed Participation Priority Summary Report
    Private Const RdmdParticipationPriorityReportText As String = "Redeemed Participation Priority Summary"
    Private Const RdmdParticipationPrioritySubItemText As String = "A report showing a month-by-month count of participants by priority who redeemed at least one food instrument that was issued in the reported month."

    'Constants - Redeemed Participation High Risk Priority Goal Report
    Private Const RedeemedHighRiskPriorityText As String = "Redeemed Participation High Risk Priority Goal"
    ''' <summary>
    ''' VB concatenates these pieces at compile time, so the whole value is still a constant. The
    ''' line continuation character only splits the source line.
    ''' </summary>
    Private Const RedeemedHighRiskPrioritySubItemText As String = "A report showing a month-by-month count of priority one and two participants who redeemed at least one food " + _
                                              " instrument that was issued in the reported month."
    Private Const RedeemedHighRiskPriorityDialogTitle As String = "Generate Redeemed Participation High Risk Priority Goal Report"

    'Constants - Estimated Eligible Comparison Report
    Private Const EstimatedEligibleRptdPartReportText As String = "Estimated Eligible Comparison Reported Participation"
    Private Const EstimatedEligibleRptdPartSubItemText As String = "A report showing a month-by-month count of participants by priority who were issued at least one food instrument for the reported month."
    Private Const EstimatedEligibleRptdPartReportDialogTitle As String = "Generate Estimated Eligible Comparison Reported Participation Report"

    ''' <summary>
    ''' The state food distribution report has a name, a description and a dialog caption. These
    ''' three strings are all it defines in this class.
    ''' </summary>
    Private Const FoodDistributionStateReportText As String = "Food Distribution Report - State"
    Private Const FoodDistributionStateSubItemText As String = "A report of food distribution by UPC."
    Private Const FoodDistributionStatetReportDialogTitle As String = "Generate Food Distribution Report - State"

    'Constants -Food Instrument Package Cost Report
    Private Const FIPackageCostReportText As String = "Food Instrument Package Cost"
    Private Const FIPackageCostReportSubItemText As String = "A report showing that summarizes the costs associated with food packages using the reported participation method, redeemed participation method, and reconciliation method."

    ''' <summary>
    ''' The goal setting report's name, description and caption follow the same three-part pattern
    ''' as the other reports.
    ''' </summary>
    Private Const GoalSettingsText As String = "Goal Setting"
    Private Const GoalSettingsSubItemText As String = "A report summary showing the number of education contacts with a specified goal and the result documented for the goal."
    Private Const GoalSettingsDialogText As String = "Generate Goal Setting"

    Private Const NutritionEducationText As String = "Nutrition Education Contacts"
    Private Const NutritionEducationReportSubItemText As String = "A report summary listing Nutrition Education Contact Types by Agency and Service Site."
    Private Const NutritionEdDialogText As String = "Generate Nutrition Education Contacts Report"

    Private Const FormulaComplianceText As String = "Formula Compliance"
    Private Const FormulaComplianceReportSubItemText As String = "A report summary listing the number of infant and children participants redeeming food instruments containing formula issued for the reported closeout month."
    Private Const FormulaComplianceDialogText As String = "Generate Formula Compliance Report"

    Private Const DualEnrollmentText As String = "Dual Enrollment"
    Private Const DualEnrollmentReportSubItemText As String = "A report listing enrollees who meet selection criteria that indicate there is a possibility that the person is enrolled in the WIC program more than once."
    Private Const DualEnrollmentDialogText As String = "Generate Dual Enrollment Report"

    ''' <summary>
    ''' The list name differs from the shorter "Dual Participation" wording used by the file
    ''' generation entries further down.
    ''' </summary>
    Private Const DualParticipationText As String = "List of Dual Reported Participation Cases"
    Private Const DualParticipationReportSubItemText As String = "A report listing potential duplicate participation."
    Private Const DualParticipationDialogText As String = "Generate List of Dual Reported Participation Cases Report"

    'Voided Food Instruments
    Private Const VoidedFIText As String = "Voided Food Instruments"
    Private Const VoidedFISubItemText As String = "A report showing the summary count of the food instruments that were voided during the reporting period."
    Private Const VoidedFIDialogText As String = "Generate Voided Food Instruments Report"

    Private Const PaidWithoutText As String = "List of Items Paid without Issuance"
    Private Const PaidWithoutSubItemText As String = "A report showing food instruments paid without a record of issuance within system."
    Private Const PaidWithoutIssuanceDialogText As String = "Generate List of Items Paid without Issuance Report"

    'MN Specific
    Private Const PaidWithoutMNText As String = "Checks with No Issuance Information"
    Private Const PaidWithoutMNSubItemText As String = "A report showing food instruments paid without a record of issuance within system."
    Private Const PaidWithoutIssuanceMNDialogText As String = "Generate Checks with No Issuance Information Report"

    'Constants - Cashed and Voided Exceptions Report
    Private Const CashedVoidedText As String = "Voided/Stolen/Lost and Cashed Exceptions"

    ''' <summary>
    ''' Description for the voided, stolen or lost and cashed exceptions report named just above it.
    ''' </summary>
    Private Const CashedVoidedSubItemText As String = "A report showing food instruments that were voided or stolen and also cashed."
    Private Const VoidedStolenDialogText As String = "Generate Voided/Stolen/Lost and Cashed Exceptions Report"

    'Constants - FI Type by Type
    Private Const FITYpeByTypeText As String = "Food Instrument Type Reference by Type"
    Private Const FITYpeByTypeSubItemText As String = "A report showing a unique combination of food items and their associated quantities on the food instrument."
    Private Const FITypebyRefDialogText As String = "Generate Food Instrument Type Reference By Type Report"

    ' FI Type by QTY
    Private Const FITYpeByQuantityText As String = "Food Instrument Type Reference by Quantity Issued"
    ''' <summary>
    ''' A shorter form of the quantity report's name, without the word "Issued", kept alongside the
    ''' longer list name above it.
    ''' </summary>
    Private Const FITYpeByQuantityTitle As String = "Food Instrument Type Reference by Quantity"
    Private Const FITYpeByQuantitySubItemText As String = "A report showing a unique combination of food items and their associated quantities on the food instrument."
    Private Const FITypebyQtyDialogText As String = "Generate Food Instrument Type Reference By Quantity Report"

    'Constants - Migrant Enrollment Report
    Private Const MigrantEnrollmentText As String = "Migrant Enrollment"
    Private Const MigrantEnrollmentSubItemText As String = "A report showing the count of migrants enrolled in the WIC program during the reported month."
    Private Const MigrantDialogTitle As String = "Generate Migrant Enrollment Report"

    'Constants - Migrant Participation Report
    Private Const MigrantParticipationText As String = "Migrant Participation"
    Private Const MigrantParticipationSubItemText As String = "A report showing the count of migrants participated in the WIC program during the reported month."
    Private Const MigrantParticipationReportTitle As String = "Generate Migrant Participation Report"

    'Constants -Non-participation Reason by Category Report
    Private Const NonParticipationDialogTitle As String = "Generate Non-participation Reason by Category"
    ''' <summary>
    ''' For this report the dialog caption is declared before its name and description, unlike most
    ''' groups here.
    ''' </summary>
    Private Const NonParticipationReasonText As String = "Non-participation Reason by Category"
    Private Const NonParticipationReasonSubItemText As String = "A report showing a summary analysis of reasons enrollees were terminated from the WIC program."

    'Constants - Newly Enrolled Pregnant Women by Trimester Detail Report
    Private Const NewlyEnrolledPregnancyTrimesterDetailText As String = "Newly Enrolled Pregnant Women by Trimester Detail"
    Private Const NewlyEnrolledPregnancyTrimesterSubItemText As String = "A report showing an analysis of the number (and percentage) of newly enrolled pregnant women who enrolled in their first, second, or third trimesters by race/ethnicity for the reported period."
    Private Const NewlyEnrolledTrimesterDialogTitle As String = "Generate Newly Enrolled Pregnant Women by Trimester Detail Report"
    Private Const FormulaSupplementOfBFITitle As String = "Generate Formula Supplementation of Breastfed Infants"
    Private Const FormulaSupplementOfBFIText As String = "Formula Supplementation of Breastfed Infants"
    Private Const FormulaSupplementOfBFISubItemText As String = "A report showing an analysis of the amount of formula used by infants."
    'Constants - Comparison of Prenatal and Postpartum Certification Report
    Private Const CompPrePostText As String = "Comparison of Prenatal and Postpartum Certification"
    Private Const CompPrePostSubItemText As String = "A report showing an analysis of the initial enrollment of women in the WIC program."
    Private Const CompPrePostDialogText As String = "Generate Comparision of Prenatal and Postpartum Certifications Report"
    'Constants -Food Prescriptions in one Quater Report
    Private Const FoodPrescriptionsText As String = "Food Prescriptions"
    Private Const FoodPrescriptionsSubText As String = "A report showing the top ten food prescriptions issued for each WIC status for the reported quarter and a count of the number of participants issued the food prescriptions."
    Private Const FoodPrescriptionsDialogText As String = "Generate Food Prescriptions Report"
    Private Const PartInsurTypeText As String = "Participant Insurance Type"
    ''' <summary>
    ''' The second piece begins with a run of spaces, which become part of the description text
    ''' itself.
    ''' </summary>
    Private Const PartInsurTypeSubItemText As String = "A report showing the insurance types and medical home types by quadrant/county that WIC enrollees have reported" + _
                                              "              during the reported month."
    Private Const PartInsurTypeDialogText As String = "Generate Participant Insurance Type Report"
    'MedicaidAdjunctiveEligibilty
    Private Const MedicaidAdjunctiveEligibiltyText As String = "Medicaid Adjunctive Eligibility"
    Private Const MedicaidAdjunctiveEligibiltySubItemText As String = "A report showing an analysis of completed certifications and Medicaid certifications within the specified date ranges."
    Private Const MedicaidAdjunctiveReportTitle As String = "Generate Medicaid Adjunctive Eligibility Report"
    Private Const NewlyEnrolledPregnancyTrimesterSummaryText As String = "Newly Enrolled Pregnant Women by Trimester Summary"
    Private Const OutReachAgencyListText As String = "Outreach Listing Report"
    Private Const OutReachAgencyListSubItemText As String = "Outreach Listing Report"
    Private Const OutReachAgencyListDialogText As String = "A report listing outreach agencies"
    Private Const FormulaContNContText As String = "Contract/Non-contract Formula Report"
    Private Const FormulaContNContSubItemText As String = "A report showing the Contract/Non-contract formulas."
    Private Const FormulaConNonConDialogText As String = "Generate Contract/Non-contract Formula Report"
    ''' <summary>
    ''' Not Const, because GetReportStrings fills this field and the next one from the resource
    ''' manager at run time. Both are Nothing until that call.
    ''' </summary>
    Private StaffActivityReportText As String
    Private StaffActivityReportSubItemText As String
    Private Const BreastfeedingSuppliesIssuanceText As String = "Breastfeeding Supplies Issuance Report"
    Private Const BreastfeedingSuppliesIssuanceReportSubItemText As String = "A report showing breastpump supplies issuance activity."
    Private Const BreastfeedingSuppliesIssuanceDialogTitle As String = "Generate Breastfeeding Supplies Issuance Report"

    Private Const ParticipationByCategoryPriorityEthnicityReportText As String = "Participation by Priority/Category/Ethnicity Group Report"
    Private Const ParticipationByCategoryPriorityEthnicitySubItemText As String = "A report showing the count of participants issued at least one Food Instrument for the reported month, grouped by priority,category and ethnicity."
    Private Const SurveyResultsText As String = "Survey Results"
    Private Const SurveyResultsSubItemText As String = "A report showing survey results."
    Private Const SurveyResultsDialogTitle As String = "Generate Survey Results Report"
    'MN Specific
    Private Const ClinicActivityText As String = "Clinic Activity"
    Private Const ClinicActivitySubItemText As String = "A report showing Clinic activities."
    Private Const ClinicActivityDialogTitle As String = "Generate Clinic Activity Report"
    'MN Specific
    Private Const MonthlyTerminationText As String = "Monthly Termination Summary"
    Private Const MonthlyTerminationSubItemText As String = "A report showing Monthly Terminations."
    Private Const MonthlyTerminationDialogTitle As String = "Generate Monthly Termination Report"
    'MN Specific
    Private Const IncomeGuidelinesText As String = "Income Guidelines"
    Private Const IncomeGuidelinesSubItemText As String = "A report showing Income Guidelines."
    Private Const IncomeGuidelinesDialogTitle As String = "Generate Income Guidelines Report"
    'MN Specific
    Private Const DualParticipationFileText As String = "Generate Dual Participation File"
    ''' <summary>
    ''' Description for the dual participation file entry. The caption below repeats the entry's
    ''' name exactly.
    ''' </summary>
    Private Const DualParticipationFileSubItemText As String = "Generate the Northwind Program Dual Participation File."
    Private Const DualParticipationFileDialogText As String = "Generate Dual Participation File"

    Private Const CertProcessStandardsItemText As String = "Initial Certification Processing Standards Report"
    Private Const CertProcessStandardsSubItemText As String = "A report listing the initial certification processing standards."

    'One to One Reconcilliation
    Private Const OneToOneReconText As String = "One to One Reconciliation Report"
    Private Const OneToOneReconSubItemText As String = "A report showing the final disposition of every redeemed Food Instrument for a given month."
    ''' <summary>
    ''' A Shared ReadOnly array, because VB constants cannot be arrays. Index 0 holds the list name
    ''' and index 1 the description, and one copy is shared by every instance of the form.
    ''' </summary>
    Private Shared ReadOnly partChartAuditItemText As String() = {"Participants for Chart Audit Report", "A report showing a randomly selected group of participants for a chart audit."}
    Private Const ParticipantHighRiskText As String = "Participant High Risk Report"
    Private Const ParticipantHighRiskSubItemText As String = "A report displaying all high risk participants with active certification."
    ''' <summary>
    ''' Holds a group name, not a description, despite the SubItemText1 suffix.
    ''' </summary>
    Private Const ParticipantHighRiskSubItemText1 As String = "Caseload Report"
    'WCHD011
    Private Const PeerCounselorPrenatalReferralText As String = "Prenatal Women Peer Counselor Referrals Report"
    Private Const PeerCounselorPrenatalReferralSubItemText As String = "A report listing all enrolled prenatals with a pregnant certification and a peer counselor referral during the from and to dates"
    ''' <summary>
    ''' Suffix SubItemText1 marks the dialog caption in this group and in several groups below.
    ''' Plain SubItemText is the description.
    ''' </summary>
    Private Const PeerCounselorPrenatalReferralSubItemText1 As String = "Generate Peer Counselor Prenatal Referral Report"

    'WCHD060
    Private Const AverageParticipantsPerFormulaType As String = "Average Participants per Formula Type Report"
    Private Const AverageParticipantsPerFormulaTypeSubItemText As String = "A report showing the total infants issued formula in a specific month by age and formula type"
    Private Const AverageParticipantsPerFormulaTypeSubItemText1 As String = "Generate Average Participants per Formula Type Report"

    'WCHD012
    Private Const EBTIssuanceReconciliationReportText As String = "EBT Household Reconciliation Report"
    Private Const EBTIssuanceReconciliationReportSubItemText As String = "A report displaying the EBT Household Reconciliation Report"
    Private Const EBTIssuanceReconciliationReportSubItemText1 As String = "Generate the EBT Household Reconciliation Report"

    'WCHD014
    Private Const AgencyVoucherAudit As String = "Agency Check Audit Report"
    Private Const AgencyVoucherAduitSubItemText As String = "Detail and Summary (2 files) that list checks issued or voided for a specified timeframe, by Agency, with specific participant related information"
    Private Const AgencyVoucherAuditSubItemText1 As String = "Generate Agency Check Audit Report"

    'WCHD006 
    Private Const SummaryStatsSupp As String = "Summary Statistics Report - Supplemental"
    Private Const SummaryStatsSuppDescText As String = "A report displaying the documented program eligibility profile, income profile, infants and children risk code profile, women risk code profile, food package profiles by category."
    ''' <summary>
    ''' Both summary statistics reports use this same group string, so any grouping by that text
    ''' puts them together.
    ''' </summary>
    Private Const SummaryStatsSuppAppText As String = "MN Summary Statistics Report"
    Private Const SummaryStatsSuppDialogTitle As String = "Generate Summary Statistics Report - Supplemental"
    Private Const SummaryStatsBF As String = "Summary Statistics Report - Breastfeeding"
    Private Const SummaryStatsBFDescText As String = "A report displaying the number of infants and children ever breastfed, duration of breastfeeding, reasons breastfeeding stopped, and when formula and bottle were first introduced."
    Private Const SummaryStatsBFAppText As String = "MN Summary Statistics Report"
    Private Const SummaryStatsBFDialogTitle As String = "Generate Summary Statistics Report - Breastfeeding"

    'MPR060
    Private Const BankReconciliationControlReportText As String = "Bank Reconciliation Control Report"
    Private Const BankReconciliationControlReportSubItemText As String = "A report displaying the Bank Reconciliation Control data"
    ''' <summary>
    ''' Dialog caption for the bank reconciliation control report, following the SubItemText1
    ''' caption pattern.
    ''' </summary>
    Private Const BankReconciliationControlReportSubItemText1 As String = "Generate Bank Reconciliation Control Report"
    Private Const OverpricedChecksReportText As String = "Overpriced Checks Report"
    Private Const OverpricedChecksReportSubItemText As String = "A report displaying the Overpriced Checks Data"
    Private Const OverpricedChecksReportSubItemText1 As String = "Generate the Overpriced Checks Report"
    Private Const InitAndCloseoutParticipationReportText As String = "Initial and Closeout Participation by Clinic, Agency and Grantee Report"
    Private Const InitAndCloseoutParticipationReportSubItemText As String = "Lists initial and closeout participation counts for each clinic, agency and a grand total for each grantee as well as a grand total for the state"
    ''' <summary>
    ''' The longest caption in this block. It repeats the full report name after "Generate the".
    ''' </summary>
    Private Const InitAndCloseoutParticipationReportSubItemText1 As String = "Generate the Initial and Closeout Participation by Clinic, Agency and Grantee Report"

    Private Const YearToDateParticipationOutlayReportText As String = "Year-to-date Participation and Outlays"
    Private Const YearToDateParticipationOutlayReportSubItemText As String = "A report showing the month-by-month count of participants and total of outlays for participants who were issued at least one food instrument"
    Private Const YearToDateParticipationOutlayReportSubItemText1 As String = "Generate Year-to-date Participation and Outlays Report"

    'WCHD002
    Private Const BreastfeedingSummaryText As String = "Breastfeeding Summary Report"
    Private Const BreastfeedingSummarySubItemText As String = "A report displaying infants totals and percentage of infants breastfeeding during a specified period"
    ''' <summary>
    ''' Caption of the breastfeeding summary dialog. The weight status constants that follow use the
    ''' same three-part pattern.
    ''' </summary>
    Private Const BreastfeedingSummarySubItemText1 As String = "Generate Breastfeeding Summary Report"
    Private Const WeightStatusByBMIText As String = "Weight Status by BMI Report"
    Private Const WeightStatusByBMISubItemText As String = "A report displaying Weight Status by BMI."
    Private Const WeightStatusByBMISubItemText1 As String = "Generate Weight Status by BMI Report"
    ''' <summary>
    ''' Filled by GetReportStrings from the resource manager, like the staff activity fields. It is
    ''' Nothing before that call.
    ''' </summary>
    Private MidCertificationAssessmentText As String
    Private MidCertificationAssessmentSubItemText As String


#End Region

    ''' <summary>
    ''' Created along with the form, before the constructor body runs. Its WithEvents declaration
    ''' lets this class handle its events through Handles clauses. In GenerateReferralReport, the
    ''' local variable reportDialog hides this field, because VB names ignore case.
    ''' </summary>
    Private WithEvents ReportDialog As New frmReportDialogWithStatusInformation

    ''' <summary>
    ''' Builds and lays out the controls declared above. Until it runs, every WithEvents control
    ''' field is Nothing, so no other code should touch them before construction ends.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Releases managed components only on an explicit Dispose. On the finalizer path those
        ' objects may already have been finalized and must not be touched.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs whether or not disposing is True, so the base form's own cleanup is never skipped.
        MyBase.Dispose(disposing)
    End Sub 'Dispose

#Region " Report list helpers "

    ''' <summary>
    ''' The titles and descriptions of the state office variants of the mid-certification and staff
    ''' activity reports,
    ''' from the resource manager.
    ''' </summary>
    Private Sub GetReportStrings()
        ' The mid-certification assessment strings come from the title and description the
        ' resource manager returns for CROneToOneParticipation. The staff activity strings come
        ' from the StateOffice entry. The report type enum is the key in both cases.
        MidCertificationAssessmentText = WIC.Common.ResourceManager.GetReportTitle(CrystalReportTypeEnum.CROneToOneParticipation)
        MidCertificationAssessmentSubItemText = WIC.Common.ResourceManager.GetReportDescription(CrystalReportTypeEnum.CROneToOneParticipation)
        StaffActivityReportText = WIC.Common.ResourceManager.GetReportTitle(CrystalReportTypeEnum.StateOffice)
        StaffActivityReportSubItemText = WIC.Common.ResourceManager.GetReportDescription(CrystalReportTypeEnum.StateOffice)
    End Sub

    ''' <summary>
    ''' The agency's name from the local reference data; empty when no agency has the id.
    ''' </summary>
    Private Function GetAgencyName(ByVal agencyId As String) As String
        ' The agency name is found in four steps: load every cached agency, filter by exact id,
        ' take the first match, and fall back to an empty string.
        Dim agencies As New WIC.Utilities.Agencies
        Dim lrd As New WIC.LocalCache.LocalReferenceData
        Dim agencyFilters As New Filters
        ' Fills agencies with the whole cached Agencies table, using the agency column mappings.
        ' The work is repeated on every call, because nothing here keeps the list between calls.
        lrd.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.Agencies, WIC.Utilities.Mapping.AgencyMapping.GetMappings(), agencies, Nothing, False)
        ' Exact-equality test on the AgencyId column. The And comparer only matters if more
        ' filters were added to the same set.
        agencyFilters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId), ComparerType.And)
        Dim found As WIC.Utilities.Agencies = CType(agencies.Search(agencyFilters), WIC.Utilities.Agencies)
        ' Only the first match is used. For example, an id found twice returns the first agency's
        ' name, and an id not found returns String.Empty, the same result as an agency whose name
        ' is blank.
        If found.Count > 0 Then
            Return found.Item(0).Name
        End If
        Return String.Empty
    End Function

    ''' <summary>
    ''' The county's name from the local reference data; empty when no county has the code.
    ''' </summary>
    Private Function GetCountyName(ByVal countyCode As String) As String
        ' Works like GetAgencyName, but reads the cached County table and matches on CountyCode.
        Dim counties As New WIC.Utilities.Counties
        Dim lrd As New WIC.LocalCache.LocalReferenceData
        Dim countyFilters As New Filters
        ' Loads every cached county through the county column mappings before any filtering takes
        ' place.
        lrd.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.County, WIC.Utilities.Mapping.CountyMapping.GetMappings(), counties, Nothing, False)
        countyFilters.Add(New Filter("CountyCode", OperatorType.Equal, countyCode))
        Dim found As WIC.Utilities.Counties = CType(counties.Search(countyFilters), WIC.Utilities.Counties)
        ' With no match, String.Empty comes back, so callers get an empty string rather than
        ' Nothing for an unknown code.
        If found.Count > 0 Then
            Return found.Item(0).Name
        End If
        Return String.Empty
    End Function

    ''' <summary>
    ''' True when any service site of the local reference data can issue EBT benefits.
    ''' </summary>
    Private Function AnyEBTClinics() As Boolean
        ' Fetches the whole service site table again each time it is called, so repeated calls
        ' repeat the load.
        Dim lrd As New WIC.LocalCache.LocalReferenceData
        Dim serviceSites As New WIC.Utilities.ServiceSites
        lrd.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ServiceSite, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings(), serviceSites, Nothing, False)
        ' Returns at the first site that can issue EBT. For example, sites that answer no, yes, no
        ' give True after checking the second. An empty table skips the loop and gives False.
        For Each serviceSite As WIC.Utilities.ServiceSite In serviceSites
            If serviceSite.CanIssueEbt Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' True when any service site of the local reference data issues by direct distribution.
    ''' </summary>
    Private Function AnyDirectDistributionSites() As Boolean
        ' Same load as AnyEBTClinics, but it tests the distribution list capability instead of
        ' EBT.
        Dim lrd As New WIC.LocalCache.LocalReferenceData
        Dim serviceSites As New WIC.Utilities.ServiceSites
        lrd.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ServiceSite, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings(), serviceSites, Nothing, False)
        ' Stops at the first site that can issue distribution lists. If no site can, or the table
        ' is empty, the result is False.
        For Each serviceSite As WIC.Utilities.ServiceSite In serviceSites
            If serviceSite.CanIssueDistributionLists Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' The referrals made from WIC to outside agencies, for the agency and clinics picked in the
    ''' central-admin agency dialog (mAgencyID is the state office's own agency here).
    ''' </summary>
    Private Sub GenerateReferralReport()
        ' This local variable hides the form's ReportDialog field inside this method, because VB
        ' identifiers are case-insensitive.
        Dim reportDialog As New frmAgencyReportDialog()
        Try
            ' The report type tells the shared agency dialog which central-admin report to build.
            ' It is set before the dialog is shown, so the dialog knows the report type from the
            ' moment it opens.
            reportDialog.ReportType = WIC.Participant.CentralAdminReportTypeEnum.ctWicReferral
            reportDialog.Text = ReferraltoOutsideAgencyDialogTitle
            ' Modal: the call returns only after the user closes the dialog, so Dispose in Finally
            ' cannot run while the dialog is still open.
            reportDialog.ShowDialog()
        Finally
            ' ShowDialog does not dispose a form when it closes. Finally disposes it here even if
            ' the dialog throws.
            reportDialog.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The breast pump and supplies reports share frmBreastpumpIssuanceReportDialog; the report
    ''' type set on it picks the report it makes.
    ''' </summary>
    Private Sub ShowBreastpumpReport(ByVal title As String, ByVal reportType As WIC.Breastfeeding.BreastpumpReportTypeEnum)
        ' A new dialog for each call, so no settings carry over from one breast pump report to the
        ' next.
        Dim dialog As New frmBreastpumpIssuanceReportDialog
        Try
            dialog.Text = title
            ' Passes mUserName as the staff member name, so whatever value the form holds at this
            ' moment is what the dialog receives.
            dialog.StaffMemberName = mUserName
            ' The report type decides which of the breast pump or supplies reports the dialog
            ' produces. It is set before ShowDialog so the dialog has it when it opens.
            dialog.BreastpumpReportTypeEnum = reportType
            dialog.ShowDialog()
        Finally
            ' Disposed in Finally for the same reason as in GenerateReferralReport: a closed modal
            ' dialog is not disposed automatically.
            dialog.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Each of the wrappers below fixes one caption and one report type. This caption is a literal
    ''' equal to dlgBreastpumpIssuanceReportDlgTitle, so changing that constant does not change this
    ''' dialog's caption.
    ''' </summary>
    Private Sub GenerateBreastpumpIssuanceReport()
        ShowBreastpumpReport("Generate Breastpump Issuance Report", WIC.Breastfeeding.BreastpumpReportTypeEnum.BreastPumpIssuanceList)
    End Sub

    ''' <summary>
    ''' The caption literal equals BreastfeedingSuppliesIssuanceDialogTitle, and the report type is
    ''' InventoryClinicQuantity. Editing the constant leaves this caption as it is.
    ''' </summary>
    Private Sub GenerateBreastfeedingSuppliesIssuanceReport()
        ShowBreastpumpReport("Generate Breastfeeding Supplies Issuance Report", WIC.Breastfeeding.BreastpumpReportTypeEnum.InventoryClinicQuantity)
    End Sub

    ''' <summary>
    ''' The caption literal equals BreastpumpIssuanceReportDialogTitle, and it is paired with the
    ''' counselors issuance list report type.
    ''' </summary>
    Private Sub GenerateBreastpumpIssuanceToBreastfeedingCounselors()
        ShowBreastpumpReport("Generate Breastpump Issuance to Breastfeeding Counselors Report", WIC.Breastfeeding.BreastpumpReportTypeEnum.BreastPumpIssuanceToBreastfeedingCounselorsList)
    End Sub

    ''' <summary>
    ''' Opens the shared breast pump dialog with the report type for pumps returned to the
    ''' manufacturer and a caption written inline.
    ''' </summary>
    Private Sub GenerateBreastpumpsReturnedToManufacturerReport()
        ShowBreastpumpReport("Generate Breastpumps Returned to Manufacturer Report", WIC.Breastfeeding.BreastpumpReportTypeEnum.BreastPumpsReturnedToManufacturer)
    End Sub

    ''' <summary>
    ''' Opens the shared breast pump dialog with the on-loan list report type. Its caption names
    ''' breast pumps loaned to locations.
    ''' </summary>
    Private Sub GenerateBreastpumpsLoanedToLocationsReport()
        ShowBreastpumpReport("Generate Breastpumps Loaned to Locations Report", WIC.Breastfeeding.BreastpumpReportTypeEnum.BreastpumpsOnLoanList)
    End Sub

#End Region

End Class
