' Fills the report selection list view on the state office report list form and sorts it once at
' the end. Entries come from two sources. Invoker objects are created with the form's icon, a
' report enum value or mUserName and are passed to AddItemToList. Other rows are built in place,
' each with a title, image 0, a description subitem and, for most rows, a category subitem. Row
' text comes mostly from named members of the form, with a few literals, and the category is
' usually a shared member such as ApplicationCaseloadReports. The one branch is the AnyEBTClinics
' check, which decides whether the EBT issuance reconciliation row is listed.
#Region " Imports "


Imports Wic.Utilities
Imports DRALENIA.BPDS.Windows
Imports Wic.Windows.Common
Imports Wic.Common


#End Region

Partial Public Class frmStateOfficeReportList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Methods "

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Adds item to list view.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub AddItemsToReportList()
        ' One Try covers the whole build. If any constructor or lookup throws, the entries
        ' after it are never added. The sort at the end is skipped too, so the list stays
        ' partly filled in insertion order.
        Try
            ' These invokers are built with the form's icon and False. The one at the
            ' UndupReportedPart line passes only the icon, so the constructors differ and
            ' cannot simply be copied from one another.
            AddItemToList(New BfDurationIsBfInvoker(Me.Icon, False))

            ' Each AddItemToList call here gets its own New instance, so no invoker object is
            ' shared between two entries in the list.
            AddItemToList(New BfDurationNotBfInvoker(Me.Icon, False))

            AddItemToList(New PCActivityInvoker(Me.Icon, False))

            ' This invoker and the next differ only in the Bf and Pn part of their type names.
            ' Their arguments are identical, so the report each one lists is set by its type
            ' alone.
            AddItemToList(New PCContactFreqBfInvoker(Me.Icon, False))

            AddItemToList(New PCContactFreqPnInvoker(Me.Icon, False))

            ' The pending pair follows the same Bf and Pn split as the frequency pair above, again
            ' with the same icon and False arguments, so again only the type picks the report.
            AddItemToList(New PCContactPendingBfInvoker(Me.Icon, False))

            AddItemToList(New PCContactPendingPnInvoker(Me.Icon, False))

            ' The next line is the one call in this opening group without the False argument, so
            ' it cannot be copied from this line.
            AddItemToList(New PCContactTopicSummaryInvoker(Me.Icon, False))

            AddItemToList(New UndupReportedPartInvoker(Me.Icon))

            ' Each block is Add followed by edits to Items(Count - 1). That index is the
            ' newest item only while Add appends to the end, so the three edits must stay
            ' directly after their own Add. The sorter is attached only after all the adds at
            ' the bottom of the method, so keep that step there.
            lstReportSelection.Items.Add(ReferraltoOutsideAgencyItemText)
            ' Index 0 is the first image in the list view's image list. Every entry built by
            ' hand here uses that same image.
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            ' The first SubItems.Add fills the description column and the second fills the
            ' category column. The two calls must keep this order, or the text lands in the
            ' wrong column.
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ReferraltoOutsideAgencySubItemText)
            ' An empty string still creates the category subitem, so the category column
            ' exists for this row but shows nothing.
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add("")

            ' Like the referral row above, the how-heard, waiting-list, income-eligibility,
            ' FI-redemption and formula-usage rows pass an empty category. The five FI rows placed
            ' among them pass ApplicationFIReports, so blank and filled category cells alternate
            ' in this stretch.
            lstReportSelection.Items.Add(HowHeardAboutItemText)
            ' Example: if 9 entries exist when the Add above runs, Count becomes 10 and Items(9)
            ' is the new row. An extra Add placed before this line would make Items(10) the
            ' target, and these edits would fall on that row instead.
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(HowHeardAboutSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add("")

            ' A new hand-built row needs all four statements copied together: Add, ImageIndex and
            ' the two SubItems.Add calls. Without the second SubItems.Add the row has only two
            ' cells, so there is nothing at the category index to read.
            lstReportSelection.Items.Add(WaitingListItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(WaitingListSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add("")

            lstReportSelection.Items.Add(IncomeEligibilityItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(IncomeEligibilitySubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add("")

            lstReportSelection.Items.Add(FIRedemptionItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(FIRedemptionSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add("")

            ' From this row through the paid-without row the category is ApplicationFIReports. All
            ' five rows share that one member, so editing it changes the category shown on every
            ' one of them.
            lstReportSelection.Items.Add(VoidedFIText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(VoidedFISubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationFIReports)

            lstReportSelection.Items.Add(CashedVoidedText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(CashedVoidedSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationFIReports)

            lstReportSelection.Items.Add(FITYpeByTypeText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            ' The same literal description appears again for the next entry. Editing one copy
            ' does not change the other.
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add("A report showing a unique combination of food items and their associated quantities on the food instrument.")
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationFIReports)

            lstReportSelection.Items.Add(FITYpeByQuantityText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add("A report showing a unique combination of food items and their associated quantities on the food instrument.")
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationFIReports)

            ' This description literal appears again, word for word, on the PaidWithoutMNText row
            ' near the end. The two are separate literals, so an edit to one leaves the other as
            ' it was.
            lstReportSelection.Items.Add(PaidWithoutText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add("A report showing food instruments paid without a record of issuance within system.")
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationFIReports)

            lstReportSelection.Items.Add(FormulaUsageText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(FormulaUsageSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add("")

            ' ApplicationCaseloadReports, first used on this row, is the category for most rows
            ' from here to the end. Because one member supplies that text for all of them,
            ' changing it moves them all at once.
            lstReportSelection.Items.Add(ActualEnrollmentVsCaseloadAssignedText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ActualEnrollmentVsCaseloadAssignedSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationCaseloadReports)

            lstReportSelection.Items.Add(ReportedVsCaseloadAssignedText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ReportedVsCaseloadAssignedSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationCaseloadReports)

            ' The title is a literal, not a named value. It sorts among the other titles by
            ' its text alone.
            lstReportSelection.Items.Add("Outreach Listing Report")
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            ' The description cell is filled from OutReachAgencyListDialogText. This row's title
            ' is a literal, but its description still comes from a named member.
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(OutReachAgencyListDialogText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add("")


            lstReportSelection.Items.Add(RedeemedHighRiskPriorityText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(RedeemedHighRiskPrioritySubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationCaseloadReports)

            lstReportSelection.Items.Add(UnduplicatedEnrollmentYearlyStateText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            ' This literal is repeated word for word on the fiscal-year and calendar-year
            ' entries below. Each copy must be edited on its own.
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add("A report showing a month-by-month comparison of active enrollees and participants served.")
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationCaseloadReports)

            ' The dual enrollment row and the dual participation row below are the only two rows
            ' in this method with ApplicationEnrollmentReports as their category.
            lstReportSelection.Items.Add(DualEnrollmentText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(DualEnrollmentReportSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationEnrollmentReports)

            lstReportSelection.Items.Add(DualParticipationText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(DualParticipationReportSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationEnrollmentReports)

            ' This entry reuses DualParticipationReportSubItemText, the same text as the entry
            ' above it. Editing that text changes the description of both rows.
            lstReportSelection.Items.Add("Generate Dual Participation File")
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(DualParticipationReportSubItemText)
            ' This row shares its description with the dual participation row but passes
            ' String.Empty rather than ApplicationEnrollmentReports. The two rows look alike in
            ' the description column and differ in category.
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(String.Empty)


            ' This invoker takes a report enum value along with the icon. Giving it a
            ' different enum value selects a different report from the same invoker type.
            AddItemToList(New StatewideEducationReportInvoker(CrystalReportTypeEnum.StatewideEducationReport, Me.Icon))

            ' The four rows starting here, from the goal settings row through the FormulaContNCont
            ' row, all use ApplicationNutritionreports. No other row in this method passes that
            ' category.
            lstReportSelection.Items.Add(GoalSettingsText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(GoalSettingsSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationNutritionreports)

            lstReportSelection.Items.Add(FormulaComplianceText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(FormulaComplianceReportSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationNutritionreports)

            lstReportSelection.Items.Add(NutritionEducationText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(NutritionEducationReportSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationNutritionreports)

            lstReportSelection.Items.Add(FormulaContNContText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(FormulaContNContSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationNutritionreports)

            lstReportSelection.Items.Add(GeneratePC20XXText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(GeneratePC20XXSubText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add("")

            lstReportSelection.Items.Add(HighRiskOutreach)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            ' The description comes from HighRiskOutreachText, while the title on the Add above
            ' comes from HighRiskOutreach. These are two distinct members, so editing one does not
            ' touch the other.
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(HighRiskOutreachText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationCaseloadReports)

            ' ApplicationOperationReports, first used here, is the category for the operation rows
            ' spread through the rest of the method. Like the other shared category members, one
            ' edit to it affects every row that passes it.
            lstReportSelection.Items.Add(MigrantEnrollmentText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(MigrantEnrollmentSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationOperationReports)

            lstReportSelection.Items.Add(NonParticipationReasonText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(NonParticipationReasonSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationOperationReports)

            lstReportSelection.Items.Add(RedeemedParticipation)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            ' The same literal is added again on the UnduplicatedMonthlyRedemptionText row further
            ' down. The two rows show identical descriptions but keep separate copies of the text.
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add("A report showing a month-by-month count of people who redeemed at least one food instrument.")
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationCaseloadReports)

            lstReportSelection.Items.Add(ReportedParticipationMonthly)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ReportedParticipationMonthlySubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationCaseloadReports)

            lstReportSelection.Items.Add(CompPrePostText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(CompPrePostSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationOperationReports)

            lstReportSelection.Items.Add(ParticipantFIText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ParticipantFISubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationCaseloadReports)

            lstReportSelection.Items.Add(NewlyEnrolledPregnancyTrimesterDetailText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(NewlyEnrolledPregnancyTrimesterSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationOperationReports)

            ' An AddItemToList call between hand-built blocks is fine. The next Items(Count -
            ' 1) refers to the item added on the following line, not to this one.
            AddItemToList(New RiskFactorCertificationsByCategoryInvoker(CrystalReportTypeEnum.RiskFactorCertificationsByCategory, Me.Icon))

            lstReportSelection.Items.Add(NewlyEnrolledPregnancyTrimesterSummaryText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            ' This summary row passes NewlyEnrolledPregnancyTrimesterSubItemText, the same member
            ' used by the detail row before the risk-factor invoker. Editing that member changes
            ' the description of both rows.
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(NewlyEnrolledPregnancyTrimesterSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationOperationReports)

            lstReportSelection.Items.Add(FoodPrescriptionsText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(FoodPrescriptionsSubText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationOperationReports)

            lstReportSelection.Items.Add(MedicaidAdjunctiveEligibiltyText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(MedicaidAdjunctiveEligibiltySubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationOperationReports)

            lstReportSelection.Items.Add(CaseloadAssignCompEnrollText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(CaseloadAssignCompEnrollSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationCaseloadReports)

            lstReportSelection.Items.Add(CaseloadAssignCompRptdText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(CaseloadAssignCompRptdSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationCaseloadReports)

            ' This row and the ReportedParticipationMonthly row are separate entries, each with
            ' its own title and description member. Both are in the caseload category.
            lstReportSelection.Items.Add(ReportedParticipation)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ReportedParticipationSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationCaseloadReports)

            ' The migrant participation row and the migrant enrollment row are built far apart,
            ' but both pass ApplicationOperationReports, so they share a category.
            lstReportSelection.Items.Add(MigrantParticipationText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(MigrantParticipationSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationOperationReports)

            lstReportSelection.Items.Add(PartInsurTypeText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(PartInsurTypeSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationOperationReports)

            lstReportSelection.Items.Add(SurveyResultsText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(SurveyResultsSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationOperationReports)

            lstReportSelection.Items.Add(ClinicActivityText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ClinicActivitySubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationOperationReports)

            lstReportSelection.Items.Add(MonthlyTerminationText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(MonthlyTerminationSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationOperationReports)

            lstReportSelection.Items.Add(IncomeGuidelinesText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(IncomeGuidelinesSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationOperationReports)

            lstReportSelection.Items.Add(UnduplicatedEnrollmentYearlyText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(UnduplicatedEnrollmentSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationCaseloadReports)

            lstReportSelection.Items.Add(UndupReportedParticYearlyText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(UndupReportedParticSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationCaseloadReports)

            lstReportSelection.Items.Add(UnduplicatedMonthlyRedemptionText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            ' This is the second copy of the redeemed-participation literal. It must match the
            ' earlier copy by hand if both rows are to keep the same description.
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add("A report showing a month-by-month count of people who redeemed at least one food instrument.")
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationCaseloadReports)

            lstReportSelection.Items.Add(EstimatedEligibleRptdPartReportText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(EstimatedEligibleRptdPartSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationCaseloadReports)

            lstReportSelection.Items.Add(EnrollmentMonthlyReportText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(EnrollmentMonthlyReportSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationCaseloadReports)

            lstReportSelection.Items.Add(FoodDistributionStateReportText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(FoodDistributionStateSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationCaseloadReports)

            lstReportSelection.Items.Add(CaseloadManagementProjectionSystemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(CaseloadManagementProjectionSystemSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationCaseloadReports)

            lstReportSelection.Items.Add(RdmdParticipationPriorityReportText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(RdmdParticipationPrioritySubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationCaseloadReports)

            lstReportSelection.Items.Add(RdmdFIExpendituresReportText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(RdmdFIExpendituresSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationCaseloadReports)

            lstReportSelection.Items.Add(EnrolleesByAgeRaceReportText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(EnrolleesByAgeRaceSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationCaseloadReports)

            lstReportSelection.Items.Add(FIPackageCostReportText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(FIPackageCostReportSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationCaseloadReports)

            lstReportSelection.Items.Add(MinorityHealthSurveyReportText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(MinorityHealthSurveyReportSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationCaseloadReports)

            lstReportSelection.Items.Add(RdmdParticipationUndupYearlyReportText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(RdmdParticipationUndupYearlyReportSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationCaseloadReports)

            'This option will show reports broken down by fiscal year. 
            lstReportSelection.Items.Add(UnduplicatedEnrollmentYearlyFederalText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add("A report showing a month-by-month comparison of active enrollees and participants served.")
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationCaseloadReports)

            'This option will show reports broken down by calendar year. 
            lstReportSelection.Items.Add(UnduplicatedEnrollmentYearlyCalendarText)
            ' This entry and the fiscal-year entry above have identical descriptions and the
            ' same category. Only their titles tell them apart in the list.
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add("A report showing a month-by-month comparison of active enrollees and participants served.")
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationCaseloadReports)

            lstReportSelection.Items.Add(ParticipationProcStatsText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ParticipationProcStatsSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationCaseloadReports)

            lstReportSelection.Items.Add(FormulaSupplementOfBFIText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(FormulaSupplementOfBFISubItemText)
            ' The formula supplement row uses ApplicationOperationReports, between caseload rows
            ' on either side. The category is set row by row, not by position in this method.
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationOperationReports)

            lstReportSelection.Items.Add(StaffActivityReportText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(StaffActivityReportSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationCaseloadReports)

            ' The five breast pump rows from here to the loaned-to-locations row all use
            ' ApplicationBreastPumpReports. All of them use literals for title and description
            ' except the breastfeeding supplies row, which uses named members.
            lstReportSelection.Items.Add("Breast Pump Issuance")
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add("Lists breast pumps issued to participants.")
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationBreastPumpReports)

            lstReportSelection.Items.Add(BreastfeedingSuppliesIssuanceText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(BreastfeedingSuppliesIssuanceReportSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationBreastPumpReports)

            lstReportSelection.Items.Add("Breast Pump Issuance to Breastfeeding Counselors")
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add("Lists breast pumps issued to breastfeeding counselors.")
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationBreastPumpReports)

            lstReportSelection.Items.Add("Breast Pumps Returned to Manufacturer")
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add("Lists breast pumps returned to the manufacturer.")
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationBreastPumpReports)

            lstReportSelection.Items.Add("Breast Pumps Loaned to Locations")
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add("Lists breast pumps loaned to other locations.")
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationBreastPumpReports)

            AddItemToList(New WicParticipationPerFNS798Invoker(CrystalReportTypeEnum.WicParticipationPerFNS798, Me.Icon))
            ' Items(Count - 1) below refers to the item added on this line, not to whatever
            ' AddItemToList added just above.
            lstReportSelection.Items.Add(ParticipationByCategoryPriorityEthnicityReportText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ParticipationByCategoryPriorityEthnicitySubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationCaseloadReports)

            lstReportSelection.Items.Add(IneligibilitySummaryItem)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(IneligibilitySummarySubItem)
            ' As on the dual participation file row, String.Empty still creates the category cell
            ' and leaves it blank.
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(String.Empty)

            lstReportSelection.Items.Add(CertProcessStandardsItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            ' This row gets only a description subitem and no category subitem, so its SubItems
            ' count is two rather than three. Code reading the category cell by index must allow
            ' for that on this row.
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(CertProcessStandardsSubItemText)

            lstReportSelection.Items.Add(OneToOneReconText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            ' Like the row above, this row stops after the description, so it too has no category
            ' cell.
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(OneToOneReconSubItemText)

            AddItemToList(New BFInitiationReportInvoker(CrystalReportTypeEnum.BFInitiationReport, Me.Icon))

            lstReportSelection.Items.Add(ParticipantHighRiskText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ParticipantHighRiskSubItemText)
            ' From here on, several rows take their category from their own member ending in 1
            ' instead of a shared Application member. Two such rows show the same category only if
            ' their separate members hold the same text.
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ParticipantHighRiskSubItemText1)

            lstReportSelection.Items.Add(PeerCounselorPrenatalReferralText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(PeerCounselorPrenatalReferralSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(PeerCounselorPrenatalReferralSubItemText1)

            lstReportSelection.Items.Add(AverageParticipantsPerFormulaType)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(AverageParticipantsPerFormulaTypeSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(AverageParticipantsPerFormulaTypeSubItemText1)

            lstReportSelection.Items.Add(AgencyVoucherAudit)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(AgencyVoucherAduitSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(AgencyVoucherAuditSubItemText1)

            lstReportSelection.Items.Add(SummaryStatsSupp)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(SummaryStatsSuppDescText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(SummaryStatsSuppAppText)

            ' EBT Reports
            If AnyEBTClinics() Then
                ' This entry is listed only when AnyEBTClinics returns True at the moment this
                ' method runs. The check is not repeated, so the entry's presence follows the
                ' state at build time.
                lstReportSelection.Items.Add(EBTIssuanceReconciliationReportText)
                ' When AnyEBTClinics returns False the whole block is skipped and the list has one
                ' row fewer. These Count - 1 edits must stay inside the If. Outside it they would
                ' change the row added before the If whenever the block is skipped.
                lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
                lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(EBTIssuanceReconciliationReportSubItemText)
                lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(EBTIssuanceReconciliationReportSubItemText1)
            End If

            ' Manual Issuance Bank Reconciliation Control
            lstReportSelection.Items.Add(BankReconciliationControlReportText)
            ' This row is added whether or not the EBT block ran. Its edits still reach it because
            ' they follow its own Add directly.
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(BankReconciliationControlReportSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(BankReconciliationControlReportSubItemText1)

            'Overpriced Checks
            lstReportSelection.Items.Add(OverpricedChecksReportText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(OverpricedChecksReportSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(OverpricedChecksReportSubItemText1)

            'Paid Without Issuance Mothers with Infants Enrolled
            lstReportSelection.Items.Add(PaidWithoutMNText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            ' This is the second copy of the paid-without literal from the PaidWithoutText row.
            ' Changing either copy leaves the other unchanged.
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add("A report showing food instruments paid without a record of issuance within system.")
            ' The category cell takes PaidWithoutIssuanceMNDialogText, not the
            ' ApplicationFIReports used on the other paid-without row. The two rows share a
            ' description but differ in category.
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(PaidWithoutIssuanceMNDialogText)

            'Init/Closeout Participation Report
            lstReportSelection.Items.Add(InitAndCloseoutParticipationReportText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(InitAndCloseoutParticipationReportSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(InitAndCloseoutParticipationReportSubItemText1)


            lstReportSelection.Items.Add(YearToDateParticipationOutlayReportText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(YearToDateParticipationOutlayReportSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(YearToDateParticipationOutlayReportSubItemText1)

            lstReportSelection.Items.Add(BreastfeedingSummaryText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(BreastfeedingSummarySubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(BreastfeedingSummarySubItemText1)

            ' These three invokers take mUserName, not the icon. The field is read when each
            ' one is constructed, so it must already hold its value before this method runs.
            AddItemToList(New BFItemInventoryInvoker(mUserName))

            AddItemToList(New BreastPumpInventoryInvoker(mUserName))

            AddItemToList(New PartChartAuditInvoker(mUserName))

            ' This is the last row built by hand. Every entry added after it comes from an
            ' AddItemToList call.
            lstReportSelection.Items.Add(MidCertificationAssessmentText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).ImageIndex = 0
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(MidCertificationAssessmentSubItemText)
            lstReportSelection.Items(lstReportSelection.Items.Count - 1).SubItems.Add(ApplicationOperationReports)

            ' These invokers take a report enum value plus the form's icon, the same argument
            ' shape as the statewide education and risk-factor invokers earlier.
            AddItemToList(New ReportedParticipationListInvoker(CrystalReportTypeEnum.ReportedParticipationList, Me.Icon))

            AddItemToList(New ParticipationVsMonthlyEnrollmentInvoker(CrystalReportTypeEnum.ParticipationVsMonthlyEnrollment, Me.Icon))

            AddItemToList(New InitialContactInvoker(CrystalReportTypeEnum.InitialContact, Me.Icon))

            'MedicalPrescriptions
            AddItemToList(New MedicalPrescriptionInvoker(CrystalReportTypeEnum.MedicalPrescription, Me.Icon))

            ' The same invoker type is built twice with different report enum values. Each
            ' call yields a separate entry, and the enum value is what tells the two apart.
            AddItemToList(New MedicalPrescriptionInvoker(CrystalReportTypeEnum.MedicalPrescriptionInState, Me.Icon))

            ' The expiration-date invoker takes the same enum-plus-icon arguments as the
            ' prescription invoker above. Only the type and the enum value differ between the two.
            AddItemToList(New MedicalPrescriptionExpirationDateInvoker(CrystalReportTypeEnum.MedicalPrescriptionExpirationDate, Me.Icon))

            ' The same pairing as above: one invoker type, two enum values, two entries.
            AddItemToList(New MedicalPrescriptionExpirationDateInvoker(CrystalReportTypeEnum.MedicalPrescriptionExpirationDateInState, Me.Icon))

            'Sorts the items in the list view.
            lstReportSelection.ListViewItemSorter = New ListViewItemComparer(0)
            ' Sort runs once, after every entry is in, so the order of the adds above does not
            ' set the order shown. A new entry can go anywhere in the Try block before this
            ' point.
            lstReportSelection.Sort()
        Catch ex As Exception
            ' The exception is handled here and does not leave this method. Callers get no
            ' sign that the list is incomplete.
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

End Class
