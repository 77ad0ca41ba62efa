' Backs the clinic Generate Reports window. On load it resolves the current staff member's name,
' loads the runtime mid-certification report strings and fills lstReportSelection with one row per
' available report, sorted by name. Rows come in two kinds: rows whose Tag holds a ReportInvoker,
' which build their own report when double-clicked, and text-only rows whose Tag is Nothing, which
' the double-click handler dispatches by matching the row text against the same constants used to
' add them. Several Generate methods follow one sequence: configure a modal dialog, show it, and
' on OK split the comma-separated clinic IDs. They then fetch list items through
' ServiceAgents.Instance, assemble named ReportParameter values and route the report to printer,
' PDF file or viewer according to the chosen destination. The agency, clinic and user IDs captured
' when the form is constructed, together with mStaffMemberName, are shared by these report
' methods.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess

Imports WIC.Common
Imports WIC.Common.ErrorHandler
Imports WIC.Common.Utilities
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting
Imports WIC.ServiceAgents
Imports WIC.Participant
Imports WIC.Reporting
Imports WIC.Breastfeeding
Imports WIC.Shared.Settings

Imports System.IO
Imports WIC.Common.AddressLabelSettings
Imports WIC.Windows.Calendar


Partial Public Class frmGenerateReports

#Region "Member Variables"

    ''' <summary>
    ''' Created in the Load handler, where it supplies the window icon, and released in the Closing
    ''' handler.
    ''' </summary>
    Private mResourceManager As ResourceManager
    Private mApplicationMode As ApplicationMode
    ''' <summary>
    ''' Full name of the signed-in user, filled by GetStaffMember. It stays Nothing if that lookup
    ''' fails, and several report parameters and dialogs read it.
    ''' </summary>
    Private mStaffMemberName As String
    ''' <summary>
    ''' Form-level profile field. The Generate methods that need a profile declare a local variable
    ''' of the same name, which shadows this field inside those methods.
    ''' </summary>
    Private UserProfile As WIC.Security.UserProfile
    ''' <summary>
    ''' These three IDs are read once from the current staff member when the form instance is
    ''' created, so every report generated from this instance uses the location in effect at
    ''' construction.
    ''' </summary>
    Private mAgencyID As String = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
    Private mClinicID As String = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.ClinicId
    Private mUserID As String = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Identity.Name
    ''' <summary>
    ''' Backing field for the ReportNameType property.
    ''' </summary>
    Private mReportNameType As ClinicReportTypeEnum


    ''' <summary>
    ''' Caption applied to the window in the Load handler.
    ''' </summary>
    Private Const WindowTitle As String = "Generate Reports"
    'Report Item Text and Description Constants
    Private Const ParticipationByCategoryPriorityEthnicityReportText As String = "Participation by Priority/Category/Ethnicity Group Report"
    ''' <summary>
    ''' Each ItemText constant is both the row text shown in lstReportSelection and the Case label
    ''' that lstReportSelection_DoubleClick matches, so changing one keeps display and dispatch in
    ''' step. Two rows with identical text would both dispatch to the first matching Case.
    ''' </summary>
    Private Const ParticipationByCategoryPriorityEthnicitySubItemText As String = "A report showing the count of participants issued at least one Food Instrument for the reported month, grouped by priority,category and ethnicity."
    Private Const UpcomingHighRiskAppointmentsItemText As String = "Upcoming High Risk Appointments"
    Private Const UpcomingHighRiskAppointmentsSubItemText As String = "A report showing upcoming high risk appointments."
    Private Const AppointmentKeptItemText As String = "Kept vs. Missed Appointments"
    Private Const AppointmentKeptSubItemText As String = "A report showing the ratio of kept vs. missed appointments."
    Private Const UpcomingAppointmentsItemText As String = "Upcoming Appointments"
    Private Const UpcomingAppointmentsSubItemText As String = "A report showing upcoming appointments."

    Private Const DelayedBloodWorkItemText As String = "Delayed Blood Work"
    Private Const DelayedBloodWorkSubItemText As String = "A report showing outstanding delayed blood work results."
    Private Const CertificationDueSummaryItemText As String = "Certification Due Reports/Letters"
    Private Const CertificationDueSummarySubItemText As String = "A report showing participants due for subsequent certification."
    Private Const ReferralsItemText As String = "Referrals"
    Private Const ReferralsSubItemText As String = "A report of referrals made to external agencies."
    Private Const ClientSummaryByServiceTypeItemText As String = "Client Summary by Service Type"
    Private Const ClientSummaryByServiceTypeSubItemText As String = "A summary of services provided to clients."
    ''' <summary>
    ''' These breast pump constants are Public and therefore reachable from outside the form, while
    ''' most other item texts are Private.
    ''' </summary>
    Public Const BreastPumpIssuanceListItemText As String = "Breast Pump Issuance"
    Public Const BreastPumpIssuanceListSubItemText As String = "Lists breast pumps issued to participants."
    Private Const BreastfeedingSuppliesIssuanceItemText As String = "Breastfeeding Supplies Issuance"
    Private Const BreastfeedingSuppliesIssuanceSubItemText As String = "A report listing breastfeeding supplies that have been issued to participants."
    Public Const BreastPumpsReturnedToManufacturerItemText As String = "Breast Pumps Returned to Manufacturer"
    Public Const BreastPumpsReturnedToManufacturerSubItemText As String = "Lists breast pumps returned to the manufacturer."
    Public Const BreastPumpIssuanceToBreastfeedingCounselorsItemText As String = "Breast Pump Issuance to Breastfeeding Counselors"
    Public Const BreastPumpIssuanceToBreastfeedingCounselorsSubItemText As String = "Lists breast pumps issued to breastfeeding counselors."

    Private Const PendingCertificationItemText As String = "Pending Certifications Report"
    Private Const PendingCertificationSubItemText As String = "A report showing pending certifications."
    Private Const GroupClassRosterItemText As String = "Group Class Roster"
    Private Const GroupClassRosterSubItemText As String = "A report listing of participants enrolled in a group education class."
    Public Const BreastPumpLoanedToLocationText As String = "Breast Pumps Loaned to Locations"
    Public Const BreastPumpLoanedToLocationDesc As String = "Lists breast pumps loaned to other locations."
    Private Const ClassAttendanceItemText As String = "Class Attendance Report"
    Private Const ClassAttendanceSubItemText As String = "A report listing of scheduled classes and participants who attended."
    Private Const CertProcessStandardsItemText As String = "Initial Certification Processing Standards Report"
    Private Const CertProcessStandardsSubItemText As String = "A report listing the initial certification processing standards."
    ''' <summary>
    ''' The three label-type constants are compared with the string CtlAddressLabels.LabelType in
    ''' GeneratePWPCReferrals to pick the matching lteLabelTypeEnumType value for the address
    ''' labels.
    ''' </summary>
    Public Const Avery4013 As String = "Avery4013"
    Public Const Avery5160 As String = "Avery5160"
    Public Const Avery5163 As String = "Avery5163"

    Private Const ParticipantHighRiskText As String = "Participant High Risk Report"
    Private Const ParticipantHighRiskSubItemText As String = "A report displaying all high risk participants with active certification."

    Private Const PWPCReferralsText As String = "Prenatal Women Peer Counselor Referrals Report"
    Private Const PWPCReferralsSubItemText As String = "A report listing all enrolled prenatals with a pregnant certification and a peer counselor referral during the from and to dates"
    '**** Average Participants Per Formula Type
    Private Const AverageParticipantsPerFormulaType As String = "Average Participants per Formula Type Report"
    Private Const AverageParticipantsPerFormulaTypeSubItemText As String = "A report generating the average number of participants per formula type"
    ''' <summary>
    ''' Caption applied to the average-per-formula dialog window, separate from the list description
    ''' on the line above.
    ''' </summary>
    Private Const AverageParticipantsPerFormulaTypeSubItemText1 As String = "Generate Average Participants per Formula Type Report"
    ''' <summary>
    ''' These two are not constants. GetReportStrings loads them from WIC.Common.ResourceManager
    ''' during Load, so they are Nothing until then, and the double-click dispatch compares row text
    ''' against MidCertificationAssessmentText.
    ''' </summary>
    Private MidCertificationAssessmentText As String
    Private MidCertificationAssessmentSubItemText As String
    ''*************** START State Office ***************
    Private Const OneToOneReconText = "One to One Reconciliation Report"
    ''' <summary>
    ''' The one-to-one reconciliation row is added only when the clinic's service site reports
    ''' CanIssueDistributionLists.
    ''' </summary>
    Private Const OneToOneReconSubItemText = "A report showing the final disposition of every redeemed Food Instrument for a given month."

    ''' <summary>
    ''' Form-level dialog whose OnRefresh event is handled by ReportDialog_OnRefresh. Several
    ''' Generate methods declare a local variable with the same name, which shadows this field
    ''' within those methods.
    ''' </summary>
    Private WithEvents ReportDialog As New frmReportDialogWithStatusInformation

#End Region

#Region "Constructor"

    ''' <summary>
    ''' Runs designer initialization only. The report list is built later in the Load handler, not
    ''' here.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

#Region "Properties"
    ''' <summary>
    ''' Exposes mApplicationMode to callers. The setter stores the value without any check.
    ''' </summary>
    Public Property ApplicationMode() As ApplicationModeType
        Get
            Return mApplicationMode
        End Get
        Set(ByVal Value As ApplicationModeType)
            mApplicationMode = Value
        End Set
    End Property

    Public Property ReportNameType() As ClinicReportTypeEnum
        Get
            Return mReportNameType
        End Get
        Set(ByVal Value As ClinicReportTypeEnum)
            mReportNameType = Value
        End Set
    End Property

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Repositions controls on a frmReportDialogWithStatusInformation. It docks the address-label
    ''' control at the bottom, undocks the date-range group and places it at a fixed point with
    ''' width 400, moves the status panel below it and shows the notice-type control. Any exception
    ''' is rethrown, and the cursor is set back to Default whether or not the layout succeeds.
    ''' </summary>
    Private Sub SettingReportDialogWithStatusInformation(ByVal ReportDialog As frmReportDialogWithStatusInformation)
        Try
            ReportDialog.CtlAddressLabels.Dock = DockStyle.Bottom
            ' Undocking comes first because a docked control's position and size are set by its
            ' container, so the Location and Width assignments that follow would otherwise be
            ' overridden.
            ReportDialog.grpDateRange.Dock = DockStyle.None
            ReportDialog.grpDateRange.Location = New Point(8, 110)
            ReportDialog.grpDateRange.Width = 400
            ReportDialog.pnlStatusInformation.Location = New Point(16, 168)
            ReportDialog.CtlNoticeType.Visible = True
        Catch exc As Exception
            Throw (exc)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Loads the agency table from the local reference-data cache, searches it with an equality
    ''' filter on AgencyId and returns the Name of the first match. It returns an empty string when
    ''' nothing matches or when the lookup throws, because the error goes to HandleException instead
    ''' of propagating to the caller.
    ''' </summary>
    Private Function GetAgencyName(ByVal agencyId As String) As String

        Dim Agencies As New WIC.Utilities.Agencies
        Dim strAgencyname As String = String.Empty
        Dim retAgencies As New WIC.Utilities.Agencies
        Dim agencyFilters As Filters
        Dim lrd As New WIC.LocalCache.LocalReferenceData

        agencyFilters = New Filters()
        Try
            lrd.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.Agencies, WIC.Utilities.Mapping.AgencyMapping.GetMappings(), Agencies, Nothing, False)

            ' The filter compares against the form's mAgencyID. Every caller in this form passes
            ' that same value as agencyId.
            agencyFilters.Add(New Filter("AgencyId", OperatorType.Equal, mAgencyID), ComparerType.And)
            retAgencies = Agencies.Search(agencyFilters)

            ' Guard before Item(0): an empty search result leaves the empty string as the return
            ' value.
            If retAgencies.Count > 0 Then
                strAgencyname = retAgencies.Item(0).Name
            End If
        Catch exc As Exception
            ' Lookup errors are reported through this form's handler and are not raised
            ' to the caller.
            HandleException(exc, Me.Text)
        Finally
            retAgencies = Nothing
            Agencies = Nothing
        End Try
        Return strAgencyname
    End Function

    ''' <summary>
    ''' Handles OnRefresh from the ReportDialog field. When the selected list row sits at index 8,
    ''' it queries check-pickup items for the event's clinics and date range and writes their count
    ''' back into the event args. Errors are reported through HandleException.
    ''' </summary>
    Private Sub ReportDialog_OnRefresh(Sender As Object, e As ReportDialogEventArgs) _
    Handles ReportDialog.OnRefresh
        Dim pickupItems As CheckPickupListItems
        Try
            Dim strClinics As String = e.SelectedClinicIds
            ' SelectedClinicIds is a comma-separated string, and splitting it gives one array
            ' element per clinic ID: "01,02" becomes two elements.
            Dim aryClinics As String() = strClinics.Split(CChar(","))
            ' Index is the row's position in lstReportSelection after the sort by name at the end
            ' of AddItemsToClinicReportList. Adding, removing or renaming rows therefore changes
            ' which report sits at index 8.
            If lstReportSelection.SelectedItems(0).Index = 8 Then
                pickupItems = ServiceAgents.Instance.ParticipantServicesAgent.GetCheckPickupListItems(aryClinics, e.StartDate, e.EndDate, mAgencyID)
                ' ResultCollectionCount is set only for a non-empty result. For Nothing or zero
                ' items, the event args keep whatever count they already held.
                If Not (pickupItems Is Nothing) AndAlso pickupItems.Count > 0 Then
                    e.ResultCollectionCount = pickupItems.Count
                End If
            End If
        Catch exc As Exception
            HandleException(exc, Me.Text)
        Finally
            pickupItems = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Opens the calendar report dialog preset to the upcoming high-risk appointments type. The
    ''' dialog collects its own options and produces the report, and it is disposed once it closes.
    ''' </summary>
    Private Sub CallUpcomingHighRiskAppointments()
        Dim Rptdlg As New WIC.Windows.Calendar.frmReportDialog

        Rptdlg.ReportType = AppointmentReportTypeEnum.UpcomingHighRiskAppointmentsReport
        Rptdlg.ShowDialog()
        Rptdlg.Dispose()
    End Sub

    ''' <summary>
    ''' Same pattern as CallUpcomingHighRiskAppointments, with the kept-versus-missed report type.
    ''' </summary>
    Private Sub CallKeptVsMissedAppointment()
        Dim Rptdlg As New WIC.Windows.Calendar.frmReportDialog

        Rptdlg.ReportType = AppointmentReportTypeEnum.KeptVsMissedAppointmentReport
        Rptdlg.ShowDialog()
        Rptdlg.Dispose()
    End Sub

    ''' <summary>
    ''' Same pattern, with the upcoming appointments report type.
    ''' </summary>
    Private Sub CallUpcomingAppointments()
        Dim Rptdlg As New WIC.Windows.Calendar.frmReportDialog

        Rptdlg.ReportType = AppointmentReportTypeEnum.UpcomingAppointmentsReport
        Rptdlg.ShowDialog()
        Rptdlg.Dispose()
    End Sub

    ''' <summary>
    ''' Collects a date range and clinics, fetches client summary items for the agency and sends a
    ''' landscape report with five parameters to the chosen destination. Exceptions are rethrown to
    ''' lstReportSelection_DoubleClick, which handles them. The Finally disposes the dialog on every
    ''' path.
    ''' </summary>
    Private Sub GenerateClientSummaryByServiceTypeReport()
        Dim ReportDialog As New frmReportDialogWithDateRange
        Dim ReportSettings As New WIC.Windows.Reporting.PrintSettings
        Dim repParam As New WIC.Reporting.ReportParameter
        Dim returnItems As ClientSummaryListItems
        Dim strClinics As String
        Dim ReportParams As WIC.Reporting.ReportParameter()

        ReportDialog.CheckFromDateGreaterThanToday = True
        ReportDialog.CheckToDateGreaterThanToday = True
        ReportDialog.ShowAvailableClinics = True
        ReportDialog.Text = "Generate Client Summary by Service Type Report"
        ReportDialog.HelpProvider = "Clinic\Generate_Client_Summary_by_Service_Type_Report_SCREEN.htm"
        ReportDialog.HelpNameSpace = "..\help\clinic.chm"
        Try
            Dim UserProfile As WIC.Security.UserProfile
            ' The profile is fetched before the dialog is shown, so this service call happens even
            ' when the user cancels. Its first and last names feed parUser.
            UserProfile = ServiceAgents.Instance.SecurityServicesAgent.GetUserProfile(mUserID)


            If ReportDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                strClinics = ReportDialog.SelectedClinicIds
                Dim aryClinics As String() = strClinics.Split(CChar(","))

                returnItems = ServiceAgents.Instance.ParticipantServicesAgent.GetClientSummaryByServiceType(mAgencyID, aryClinics, ReportDialog.StartDate, ReportDialog.EndDate)

                For Each Item As ClientSummaryListItem In returnItems
                    ' Null WicStatus values are replaced with empty strings before the items reach
                    ' the report definition.
                    If Item.WicStatus Is Nothing Then Item.WicStatus = String.Empty
                Next

                ' VB array bounds are inclusive, so an upper bound of 4 creates five slots,
                ' indexes 0 through 4, one for each parameter assigned below.
                ReportParams = New WIC.Reporting.ReportParameter(4) {}

                ReportParams(0) = New WIC.Reporting.ReportParameter
                ReportParams(0).Name = "parReportName"
                ReportParams(0).Value = "Client Summary By Service Type"

                ReportParams(1) = New WIC.Reporting.ReportParameter
                ReportParams(1).Name = "parFromDate"
                ' Both dates use two-digit month, two-digit day and four-digit year separated by
                ' slashes.
                ReportParams(1).Value = ReportDialog.StartDate.ToString("MM/dd/yyyy")

                ReportParams(2) = New WIC.Reporting.ReportParameter
                ReportParams(2).Name = "parToDate"
                ReportParams(2).Value = ReportDialog.EndDate.ToString("MM/dd/yyyy")

                ReportParams(3) = New WIC.Reporting.ReportParameter
                ReportParams(3).Name = "parAgency"
                ReportParams(3).Value = GetAgencyName(mAgencyID)

                ReportParams(4) = New WIC.Reporting.ReportParameter
                ReportParams(4).Name = "parUser"
                ReportParams(4).Value = UserProfile.FirstName + " " + UserProfile.LastName

                ' Only Printer, File and DialogBoxViewer are handled, so any other destination
                ' produces no output. The printer and viewer calls pass 1 and landscape
                ' orientation, and the file call passes PDF format and Nothing.
                If ReportDialog.ReportDestination = OutputDestination.Printer Then
                    WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New ClientSummaryByServiceTypeReportDefintion(returnItems, ReportParams), PrinterType.Report, 1, PaperOrientation.Landscape, DuplexSetting.SimplexEmulation)
                ElseIf ReportDialog.ReportDestination = OutputDestination.File Then
                    WIC.Windows.Reporting.ReportManager.SendReportToFile(New ClientSummaryByServiceTypeReportDefintion(returnItems, ReportParams), OutputFileFormat.pdf, Nothing)
                ElseIf ReportDialog.ReportDestination = OutputDestination.DialogBoxViewer Then
                    WIC.Windows.Reporting.ReportManager.SendReportToViewer(New ClientSummaryByServiceTypeReportDefintion(returnItems, ReportParams), PrinterType.Report, 1, PaperOrientation.Landscape, False)
                End If

            End If
        Catch exc As Exception
            Throw exc
        Finally
            ReportSettings = Nothing
            ReportParams = Nothing
            returnItems = Nothing
            ReportDialog.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Builds the delayed blood work detail report. After OK it fetches outstanding items for the
    ''' agency and the selected clinics, then adds four header parameters. The chosen report date
    ''' appears only in parReportDate. Errors are handled here instead of being rethrown, and the
    ''' dialog is disposed in the Finally.
    ''' </summary>
    Private Sub GenerateDelayedBloodReport()
        Dim ReportDialog As New frmReportDialogWithDateOnly
        Dim repParam As New WIC.Reporting.ReportParameter
        Dim items As BloodWorkListItems
        Dim strClinics As String

        ReportDialog.ShowAvailableClinics = True
        ReportDialog.ShowNoticeType = False
        ReportDialog.Text = "Generate Delayed Blood Work Detail Report"
        ReportDialog.HelpNameSpace = "..\help\clinic.chm"
        ReportDialog.HelpProvider = "Clinic\Generate_Delayed_Blood_Work_Detail_Report_SCREEN.htm"
        ReportDialog.AgencyId = mAgencyID
        Try
            Dim UserProfile As WIC.Security.UserProfile
            UserProfile = ServiceAgents.Instance.SecurityServicesAgent.GetUserProfile(mUserID)
            If ReportDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                strClinics = ReportDialog.SelectedClinicIds
                Dim aryClinics As String() = strClinics.Split(CChar(","))


                ' The data query takes only the agency and clinic IDs; the dialog's date does not
                ' filter it.
                items = ServiceAgents.Instance.ParticipantServicesAgent.GetDelayedBloodWorkListItems(mAgencyID, aryClinics)

                ' An upper bound of 3 gives four parameters, indexes 0 through 3.
                Dim ReportParams = New WIC.Reporting.ReportParameter(3) {}
                ReportParams(0) = New WIC.Reporting.ReportParameter
                ReportParams(0).Name = "parReportName"
                ReportParams(0).Value = "SpecialFormula"

                ReportParams(1) = New WIC.Reporting.ReportParameter
                ReportParams(1).Name = "parUser"
                ReportParams(1).Value = UserProfile.FirstName + " " + UserProfile.LastName

                ReportParams(2) = New WIC.Reporting.ReportParameter
                ReportParams(2).Name = "parReportDate"
                ' Format with "MM/dd/yyyy" renders the report date with zero-padded month and day
                ' and a four-digit year.
                ReportParams(2).Value = Format(ReportDialog.ReportDate, "MM/dd/yyyy")

                ReportParams(3) = New WIC.Reporting.ReportParameter
                ReportParams(3).Name = "parSystemName"
                ' parSystemName carries the heading text from the LocalCache business rules.
                ReportParams(3).Value = WIC.LocalCache.BusinessRules.GetReportHeading()

                If ReportDialog.ReportDestination = OutputDestination.Printer Then
                    WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New DelayedBloodWorkReportDefinition(items, ReportParams), PrinterType.Report, 1, PaperOrientation.Landscape, DuplexSetting.SimplexEmulation)
                ElseIf ReportDialog.ReportDestination = OutputDestination.File Then
                    WIC.Windows.Reporting.ReportManager.SendReportToFile(New DelayedBloodWorkReportDefinition(items, ReportParams), OutputFileFormat.pdf, Nothing)
                ElseIf ReportDialog.ReportDestination = OutputDestination.DialogBoxViewer Then
                    WIC.Windows.Reporting.ReportManager.SendReportToViewer(New DelayedBloodWorkReportDefinition(items, ReportParams), PrinterType.Report, 1, PaperOrientation.Landscape, False)
                End If

            End If
        Catch exc As Exception
            Me.HandleException(exc, Me.Text)
        Finally
            repParam = Nothing
            items = Nothing
            ReportDialog.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Shows the certification due dialog. Its help file is the application base directory joined
    ''' with the clinic help path, and its help keyword points at the certification due screen
    ''' topic. The dialog handles its own report generation.
    ''' </summary>
    Private Sub GenerateCertificationDueSummary()
        Try
            Dim frmCertDue As New WIC.Windows.Participant.frmCertificationDue
            frmCertDue.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.Participant, HelpIntegration.MainExecutableModeEnum.Clinic)
            frmCertDue.HelpProvider1.SetHelpKeyword(frmCertDue, "Clinic\Generate_Certification_Due_Summary_Report_SCREEN.htm")
            frmCertDue.ShowDialog()
            ' Dispose runs only when ShowDialog returns normally. An exception skips it and goes
            ' straight to HandleException.
            frmCertDue.Dispose()
        Catch exc As Exception
            Me.HandleException(exc, Me.Text)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the authenticated user's profile through SystemServicesAgent and caches its
    ''' FullName in mStaffMemberName. On failure the error is shown through HandleException and the
    ''' previous name is kept. Load calls it first, and GeneratePWPCReferrals calls it again before
    ''' building its parameters.
    ''' </summary>
    Private Sub GetStaffMember()
        Dim am As New WIC.Shared.Security.AuthenticationManager()
        Dim MUserProfile As New WIC.Security.UserProfile()

        Try
            MUserProfile = ServiceAgents.Instance.SystemServicesAgent.GetUserProfile(am.CurrentUser.UserId)
            mStaffMemberName = MUserProfile.FullName
        Catch exc As Exception
            Me.HandleException(exc, Me.Text)
        Finally
            am = Nothing
            MUserProfile = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Loads the mid-certification assessment title and description for the clinic report type.
    ''' Load calls this before AddItemsToClinicReportList, which adds a row from these strings, and
    ''' the double-click handler later matches row text against the title.
    ''' </summary>
    Private Sub GetReportStrings()
        MidCertificationAssessmentText = WIC.Common.ResourceManager.GetReportTitle(CrystalReportTypeEnum.MidCertificationAssessmentReportClinic)
        MidCertificationAssessmentSubItemText = WIC.Common.ResourceManager.GetReportDescription(CrystalReportTypeEnum.MidCertificationAssessmentReportClinic)
    End Sub

    ''' <summary>
    ''' Fills lstReportSelection in a fixed order, then sorts by the first column. Invoker-based
    ''' rows carry their invoker in Tag, while text-only rows carry Nothing and rely on text
    ''' matching in the double-click handler. AddItemToList handles its own errors, so one bad row
    ''' is simply skipped. An exception from the service-site lookup here stops every later row and
    ''' leaves the rows already added unsorted.
    ''' </summary>
    Private Sub AddItemsToClinicReportList()
        Try
            '***** Participant Services *******
            AddItemToList(New WIC.Windows.Participant.BenefitPickupInvoker(Me))


            ' The breastfeeding and peer counselor invokers receive the form icon and True.
            ' PCActivityInvoker gets a clone of the icon rather than the icon itself.
            AddItemToList(New BfDurationIsBfInvoker(Me.Icon, True))
            AddItemToList(New BfDurationNotBfInvoker(Me.Icon, True))
            AddItemToList(New PCActivityInvoker(Me.Icon.Clone, True))
            AddItemToList(New PCContactFreqBfInvoker(Me.Icon, True))
            AddItemToList(New PCContactFreqPnInvoker(Me.Icon, True))
            AddItemToList(New PCContactPendingBfInvoker(Me.Icon, True))
            AddItemToList(New PCContactPendingPnInvoker(Me.Icon, True))
            AddItemToList(New PCContactTopicSummaryInvoker(Me.Icon, True))

            '***** Appointment Screen: Generate Reports *******
            AddItemToList(UpcomingHighRiskAppointmentsItemText, _
           UpcomingHighRiskAppointmentsSubItemText)
            AddItemToList(AppointmentKeptItemText, _
                AppointmentKeptSubItemText)
            AddItemToList(UpcomingAppointmentsItemText, _
            UpcomingAppointmentsSubItemText)

            '***** Clinic Screen: Generate Reports *******
            AddItemToList(DelayedBloodWorkItemText, DelayedBloodWorkSubItemText)
            AddItemToList(CertificationDueSummaryItemText, CertificationDueSummarySubItemText)
            AddItemToList(ReferralsItemText, ReferralsSubItemText)

            AddItemToList(ClientSummaryByServiceTypeItemText, ClientSummaryByServiceTypeSubItemText)
            '***** Food Delivery - Breast Pump *******
            AddItemToList(New BreastPumpInventoryInvoker(mUserID))
            AddItemToList(BreastPumpIssuanceListItemText, BreastPumpIssuanceListSubItemText)

            '***** Breastfeeding Supplies ******
            AddItemToList(New BFItemInventoryInvoker(mUserID))
            AddItemToList(BreastfeedingSuppliesIssuanceItemText, BreastfeedingSuppliesIssuanceSubItemText)
            AddItemToList(BreastPumpsReturnedToManufacturerItemText, BreastPumpsReturnedToManufacturerSubItemText)
            AddItemToList(BreastPumpIssuanceToBreastfeedingCounselorsItemText, BreastPumpIssuanceToBreastfeedingCounselorsSubItemText)
            '***** Certification Processing Screen *****

            AddItemToList(PendingCertificationItemText, PendingCertificationSubItemText)

            '***** Clinic *****
            AddItemToList(GroupClassRosterItemText, GroupClassRosterSubItemText)

            '***** Calendar *****
            AddItemToList(ClassAttendanceItemText, ClassAttendanceSubItemText)

            '***** Participants *****

            AddItemToList(CertProcessStandardsItemText, CertProcessStandardsSubItemText)
            AddItemToList(ParticipantHighRiskText, ParticipantHighRiskSubItemText)

            '*** State Office Reports **********

            Dim objServiceSite As New WIC.Utilities.ServiceSite
            ' The service site is fetched for the form's agency and clinic. Its
            ' CanIssueDistributionLists flag decides whether the one-to-one reconciliation row
            ' appears.
            objServiceSite = WIC.ServiceAgents.Instance.SystemServicesAgent().GetServiceSite(mAgencyID, mClinicID)
            If objServiceSite.CanIssueDistributionLists = True Then
                AddItemToList(OneToOneReconText, OneToOneReconSubItemText)
            End If
            AddItemToList(PWPCReferralsText, PWPCReferralsSubItemText)
            AddItemToList(ParticipationByCategoryPriorityEthnicityReportText, ParticipationByCategoryPriorityEthnicitySubItemText)
            AddItemToList(AverageParticipantsPerFormulaType, AverageParticipantsPerFormulaTypeSubItemText)


            '***** Appointment Prescription Screen *****

            AddItemToList(New MedicalPrescriptionInvoker(CrystalReportTypeEnum.WICMedPerscriptDetailsClinic, Me.Icon))
            AddItemToList(New MedicalPrescriptionInvoker(CrystalReportTypeEnum.WICMedicalPrescriptionDetailsClinic, Me.Icon))
            AddItemToList(New MedicalPrescriptionExpirationDateInvoker(CrystalReportTypeEnum.WICMedPerscriptExpired, Me.Icon))
            AddItemToList(New MedicalPrescriptionExpirationDateInvoker(CrystalReportTypeEnum.MedPrescriptExpir30DayPrior, Me.Icon))

            '***** Pregnant/Post Partum Participant Tracking Report *****
            AddItemToList(MidCertificationAssessmentText, MidCertificationAssessmentSubItemText)

            AddItemToList(New ParticipationVsMonthlyEnrollmentInvoker(CrystalReportTypeEnum.SpecialFormula, Me.Icon))
            AddItemToList(New InitialContactInvoker(CrystalReportTypeEnum.InitialContactReportClinic, Me.Icon))
            '***** Cancellation No-Show Screen: Report *******
            AddItemToList(New NoShowAppointmentInvoker(CrystalReportTypeEnum.NoShowDetailClinic, Me.Icon))
            ' Sorting by column 0 orders rows by report name and discards the insertion order
            ' above. Row indexes used elsewhere, such as the index 8 check in
            ' ReportDialog_OnRefresh, refer to this sorted order.
            lstReportSelection.ListViewItemSorter = New ListViewItemComparer(0)
            lstReportSelection.Sort()

        Catch exc As Exception
            HandleException(exc, Me.Text)
        End Try
    End Sub


    ''' <summary>
    ''' Adds one row with image index 0, the description as the second column and the optional
    ''' invoker as Tag, so text-only callers leave Tag as Nothing. Failures go to HandleException,
    ''' and the failed row is simply missing from the list.
    ''' </summary>
    Private Sub AddItemToList(ByVal reportName As String, ByVal reportDesc As String, Optional ByRef invoker As ReportInvoker = Nothing)
        Try
            Dim item As ListViewItem
            item = lstReportSelection.Items.Add(reportName, 0)
            item.SubItems.Add(reportDesc)
            item.Tag = invoker
        Catch exc As Exception
            HandleException(exc, Me.Text)
        End Try
    End Sub


    ''' <summary>
    ''' Reads the row name and description by casting the invoker to ReportInvokerBase. An invoker
    ''' that is not of that type fails the cast, the error goes to HandleException and no row is
    ''' added.
    ''' </summary>
    Private Sub AddItemToList(ByVal invoker As ReportInvoker)
        Try
            AddItemToList(CType(invoker, ReportInvokerBase).ReportName, CType(invoker, ReportInvokerBase).ReportDescription, invoker)
        Catch exc As Exception
            HandleException(exc, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the clinic-selection dialog for pending certifications and fetches pending
    ''' certification items for the selected clinics. It fills null ServiceSiteId and MiddleInitial
    ''' values with empty strings and sends a landscape report with five parameters. Errors are
    ''' handled locally, and the dialog is disposed after the Try block, so that happens on both the
    ''' success and the handled-error path.
    ''' </summary>
    Private Sub GeneratePendingCertificationReport()
        Dim strClinics As String
        Dim ReportDialog As New frmReportDialogWithClinic()
        Dim returnItems As PendingCertificationListItems
        Dim ReportSettings As New WIC.Windows.Reporting.PrintSettings
        Dim repParam As New WIC.Reporting.ReportParameter
        Dim RepParams As WIC.Reporting.ReportParameter()
        Dim sp As New StateProfile()


        ReportDialog.AgencyId = mAgencyID
        ReportDialog.ShowAvailableClinics = True
        ReportDialog.Text = "Generate Pending Certifications Report"
        ReportDialog.HelpProvider = "Clinic\Generate_Pending_Certifications_Report_SCREEN.htm"
        ReportDialog.HelpNameSpace = "..\help\clinic.chm"
        ReportDialog.CtlNoticeType.Visible = False
        Try
            sp = ServiceAgents.Instance.ParticipantServicesAgent.GetStateProfile()
            If ReportDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                strClinics = ReportDialog.SelectedClinicIds
                Dim aryClinics = strClinics.Split(CChar(","))
                returnItems = ServiceAgents.Instance.ParticipantServicesAgent.GetPendingCertificationListItems(aryClinics, mAgencyID)

                For Each Items As PendingCertificationListItem In returnItems
                    If Items.ServiceSiteId Is Nothing Then Items.ServiceSiteId = String.Empty
                    If Items.MiddleInitial Is Nothing Then Items.MiddleInitial = String.Empty
                Next

                RepParams = New WIC.Reporting.ReportParameter(4) {}
                RepParams(0) = New WIC.Reporting.ReportParameter
                RepParams(0).Name = "RPTHEADING"
                RepParams(0).Value = WIC.LocalCache.BusinessRules.GetReportHeading()
                RepParams(1) = New WIC.Reporting.ReportParameter
                RepParams(1).Name = "parAgency"
                ' parAgency joins ID and name with a bare hyphen: agency ID "01" named "North"
                ' gives "01-North".
                RepParams(1).Value = mAgencyID + "-" + GetAgencyName(mAgencyID)
                RepParams(2) = New WIC.Reporting.ReportParameter
                RepParams(2).Name = "parUser"
                RepParams(2).Value = mStaffMemberName
                RepParams(3) = New WIC.Reporting.ReportParameter
                RepParams(3).Name = "RptName"
                RepParams(3).Value = PendingCertificationItemText
                RepParams(4) = New WIC.Reporting.ReportParameter
                RepParams(4).Name = "RPTSUBHEADING"
                ' The subheading uses today's date at generation time, prefixed with "As of ".
                RepParams(4).Value = "As of " + DateTime.Today.ToString("MM/dd/yyyy")


                If ReportDialog.ReportDestination = OutputDestination.Printer Then
                    WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New PendingCertificationsReportDefinition(returnItems, RepParams), PrinterType.Report, 1, PaperOrientation.Landscape, DuplexSetting.SimplexEmulation)
                ElseIf ReportDialog.ReportDestination = OutputDestination.File Then
                    WIC.Windows.Reporting.ReportManager.SendReportToFile(New PendingCertificationsReportDefinition(returnItems, RepParams), OutputFileFormat.pdf, Nothing)
                ElseIf ReportDialog.ReportDestination = OutputDestination.DialogBoxViewer Then
                    WIC.Windows.Reporting.ReportManager.SendReportToViewer(New PendingCertificationsReportDefinition(returnItems, RepParams), PrinterType.Report, 1, PaperOrientation.Landscape, False)
                End If

            End If
        Catch exc As Exception
            HandleException(exc, Me.Text)
        Finally
            ReportSettings = Nothing
            RepParams = Nothing
            returnItems = Nothing
        End Try

        ReportDialog.Dispose()

    End Sub

    ''' <summary>
    ''' Shows the shared breast pump issuance dialog configured for the issuance list, with clinics
    ''' listed for the form's agency. The four sibling methods below reuse the same dialog class
    ''' with a different BreastpumpReportTypeEnum and caption. Each disposes the dialog in its
    ''' Finally and rethrows exceptions to the double-click handler.
    ''' </summary>
    Private Sub GenerateBreastpumpIssuanceReport()

        Dim frmBreastpumpIssuance As frmBreastpumpIssuanceReportDialog = Nothing

        Try
            frmBreastpumpIssuance = New frmBreastpumpIssuanceReportDialog
            frmBreastpumpIssuance.Text = "Generate Breastpump Issuance Report"
            frmBreastpumpIssuance.StaffMemberName = mStaffMemberName
            frmBreastpumpIssuance.BreastpumpReportTypeEnum = BreastpumpReportTypeEnum.BreastPumpIssuanceList
            frmBreastpumpIssuance.ShowClinicsForAgency = True
            frmBreastpumpIssuance.AgencyId = mAgencyID
            frmBreastpumpIssuance.ShowDialog()

        Catch exc As Exception
            Throw (exc)
        Finally
            frmBreastpumpIssuance.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Reuses the issuance dialog for the breastfeeding supplies report through the
    ''' InventoryClinicQuantity type. The tab order is set explicitly: clinics, date range,
    ''' destination, then report type.
    ''' </summary>
    Private Sub GenerateBreastfeedingSuppliesIssuanceReport()

        Dim frmBreastpumpIssuance As frmBreastpumpIssuanceReportDialog = Nothing

        Try
            frmBreastpumpIssuance = New frmBreastpumpIssuanceReportDialog
            frmBreastpumpIssuance.Text = "Generate Breastfeeding Supplies Issuance Report"
            frmBreastpumpIssuance.BreastpumpReportTypeEnum = BreastpumpReportTypeEnum.InventoryClinicQuantity
            frmBreastpumpIssuance.CtlAvailableClinics.TabIndex = 0
            frmBreastpumpIssuance.grpDateRange.TabIndex = 1
            frmBreastpumpIssuance.CtlReportDestination.TabIndex = 2
            frmBreastpumpIssuance.CtlReportType.TabIndex = 3
            frmBreastpumpIssuance.StaffMemberName = mStaffMemberName
            frmBreastpumpIssuance.ShowDialog()

        Catch exc As Exception
            Throw (exc)
        Finally
            frmBreastpumpIssuance.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Issuance to breastfeeding counselors. Unlike the issuance list, it sets neither AgencyId nor
    ''' ShowClinicsForAgency.
    ''' </summary>
    Private Sub GenerateBreastpumpIssuanceToBreastfeedingCounselors()

        Dim frmBreastpumpIssuance As frmBreastpumpIssuanceReportDialog = Nothing

        Try
            frmBreastpumpIssuance = New frmBreastpumpIssuanceReportDialog
            frmBreastpumpIssuance.Text = "Generate Breastpump Issuance to Breastfeeding Counselors Report"
            frmBreastpumpIssuance.BreastpumpReportTypeEnum = BreastpumpReportTypeEnum.BreastPumpIssuanceToBreastfeedingCounselorsList
            frmBreastpumpIssuance.StaffMemberName = mStaffMemberName
            frmBreastpumpIssuance.ShowDialog()

        Catch exc As Exception
            Throw (exc)
        Finally
            frmBreastpumpIssuance.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returned-to-manufacturer variant. Only the staff name, caption and report type are set.
    ''' </summary>
    Private Sub GenerateBreastpumpsReturnedToManufacturerReport()

        Dim frmBreastpumpIssuance As frmBreastpumpIssuanceReportDialog = Nothing

        Try
            frmBreastpumpIssuance = New frmBreastpumpIssuanceReportDialog
            frmBreastpumpIssuance.StaffMemberName = mStaffMemberName
            frmBreastpumpIssuance.Text = "Generate Breastpumps Returned to Manufacturer Report"
            frmBreastpumpIssuance.BreastpumpReportTypeEnum = BreastpumpReportTypeEnum.BreastPumpsReturnedToManufacturer
            frmBreastpumpIssuance.ShowDialog()

        Catch exc As Exception
            Throw (exc)
        Finally
            frmBreastpumpIssuance.Dispose()
        End Try
    End Sub


    ''' <summary>
    ''' Loaned-to-locations variant, using the BreastpumpsOnLoanList report type.
    ''' </summary>
    Private Sub GenerateBreastpumpsLoanedToLocationsReport()

        Dim frmBreastpumpIssuance As frmBreastpumpIssuanceReportDialog = Nothing

        Try
            frmBreastpumpIssuance = New frmBreastpumpIssuanceReportDialog
            frmBreastpumpIssuance.StaffMemberName = mStaffMemberName
            frmBreastpumpIssuance.Text = "Generate Breastpumps Loaned to Locations Report"
            frmBreastpumpIssuance.BreastpumpReportTypeEnum = BreastpumpReportTypeEnum.BreastpumpsOnLoanList
            frmBreastpumpIssuance.ShowDialog()

        Catch exc As Exception
            Throw (exc)
        Finally
            frmBreastpumpIssuance.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the clinic report-type dialog preset to ParticipantHighRiskReport, with clinic-mode
    ''' help and a keyword for its screen topic. Dispose runs only when ShowDialog returns normally,
    ''' and any exception is rethrown to the caller.
    ''' </summary>
    Private Sub GenerateParticipantHighRiskReport()
        Try
            Dim frmParticipantHighRisk As frmReportDialogWithClinicReportType
            frmParticipantHighRisk = New frmReportDialogWithClinicReportType
            frmParticipantHighRisk.Text = "Generate Participant High Risk Report"
            frmParticipantHighRisk.ReportNameType = ClinicReportTypeEnum.ParticipantHighRiskReport
            frmParticipantHighRisk.HelpNameSpace = HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.Participant, HelpIntegration.MainExecutableModeEnum.Clinic)
            frmParticipantHighRisk.HelpProvider1.SetHelpKeyword(frmParticipantHighRisk, "Common\Generate_Participant_High_Risk_Report__SCREEN.htm")

            frmParticipantHighRisk.ShowDialog()
            frmParticipantHighRisk.Dispose()

        Catch exc As Exception
            Throw exc
        End Try
    End Sub

    ''' <summary>
    ''' Opens the class roster dialog scoped to the form's agency and disposes it once it closes.
    ''' </summary>
    Private Sub ShowGroupClassRosterDialog()
        Dim rosterDialog As New WIC.Windows.Calendar.frmGenerateClassRoster

        rosterDialog.AgencyId = mAgencyID
        rosterDialog.ShowDialog()
        rosterDialog.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the class attendance dialog with no preset values and disposes it afterwards.
    ''' </summary>
    Private Sub ShowClassAttendanceReportDialog()
        Dim attRptDlg As New WIC.Windows.Calendar.frmGenerateClassAttendance

        attRptDlg.ShowDialog()
        attRptDlg.Dispose()
    End Sub

    ''' <summary>
    ''' Builds the report of referrals to outside agencies for a date range and the selected
    ''' clinics. Unlike the landscape reports above, it prints in portrait, and the report
    ''' definition receives the clinic application mode. Errors are handled locally, and the dialog
    ''' is disposed in the Finally.
    ''' </summary>
    Private Sub GenerateReferralReport()
        Dim strClinics As String
        Dim ReportDialog As New frmReportDialogWithDateRange()
        Dim ReportSettings As New WIC.Windows.Reporting.PrintSettings
        Dim returnItems As ReferralContactReportListItems
        Dim repParam As New WIC.Reporting.ReportParameter

        ReportDialog.ShowAvailableClinics = True
        ReportDialog.ShowNoticeType = False
        ReportDialog.Text = "Generate Referrals Report"

        ReportDialog.CheckFromDateGreaterThanToday = True
        ReportDialog.CheckToDateGreaterThanToday = True
        ReportDialog.HelpProvider = "Clinic\Generate_Referrals_Report_SCREEN.htm"
        ReportDialog.HelpNameSpace = "..\help\clinic.chm"

        Try
            Dim UserProfile As WIC.Security.UserProfile
            UserProfile = ServiceAgents.Instance.SecurityServicesAgent.GetUserProfile(mUserID)
            If ReportDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                strClinics = ReportDialog.SelectedClinicIds
                Dim aryClinics As String() = strClinics.Split(CChar(","))

                returnItems = ServiceAgents.Instance.ParticipantServicesAgent.GetReferrals(mAgencyID, aryClinics, ReportDialog.StartDate, ReportDialog.EndDate)

                Dim ReportParams = New WIC.Reporting.ReportParameter(4) {}
                ReportParams(0) = New WIC.Reporting.ReportParameter
                ReportParams(0).Name = "parReportHeading"
                ReportParams(0).Value = "Referrals From WIC To Outside Agencies"

                ReportParams(1) = New WIC.Reporting.ReportParameter
                ReportParams(1).Name = "parReportSubHeading"
                ' The subheading is the start and end dates joined by " - ", each formatted
                ' month/day/year.
                ReportParams(1).Value = ReportDialog.StartDate.ToString("MM/dd/yyyy") + " - " + ReportDialog.EndDate.ToString("MM/dd/yyyy")

                ReportParams(2) = New WIC.Reporting.ReportParameter
                ReportParams(2).Name = "parSystemName"
                ' parSystemName here is the local machine name, whereas the delayed blood work
                ' report passes the report heading under the same parameter name.
                ReportParams(2).Value = System.Environment.MachineName

                ReportParams(3) = New WIC.Reporting.ReportParameter
                ReportParams(3).Name = "parUserName"
                ReportParams(3).Value = mStaffMemberName

                ReportParams(4) = New WIC.Reporting.ReportParameter
                ReportParams(4).Name = "parAgency"
                ' Here parAgency separates ID and name with " - ", spaces included, unlike the
                ' bare hyphen in the pending certification report.
                ReportParams(4).Value = mAgencyID + " - " + GetAgencyName(mAgencyID)

                If ReportDialog.ReportDestination = OutputDestination.Printer Then
                    WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New ReferralReportDefinition(returnItems, ReportParams, WIC.Windows.Participant.ApplicationMode.amClinic), PrinterType.Report, 1, PaperOrientation.Portrait, DuplexSetting.SimplexEmulation)
                ElseIf ReportDialog.ReportDestination = OutputDestination.File Then
                    WIC.Windows.Reporting.ReportManager.SendReportToFile(New ReferralReportDefinition(returnItems, ReportParams, WIC.Windows.Participant.ApplicationMode.amClinic), OutputFileFormat.pdf, Nothing)
                ElseIf ReportDialog.ReportDestination = OutputDestination.DialogBoxViewer Then
                    WIC.Windows.Reporting.ReportManager.SendReportToViewer(New ReferralReportDefinition(returnItems, ReportParams, WIC.Windows.Participant.ApplicationMode.amClinic), PrinterType.Report, 1, PaperOrientation.Portrait, False)
                End If

            End If
        Catch exc As Exception
            HandleException(exc, Me.Text)
        Finally
            ReportSettings = Nothing
            repParam = Nothing
            returnItems = Nothing
            ReportDialog.Dispose()
        End Try
    End Sub

    ''' <summary>
    '''   Generates the Outreach Contact Listing Report.
    ''' </summary>
    Public Sub GenerateOutreachListingReport()
        ' Shows the agency outreach listing dialog modally and disposes it afterwards.
        Dim frmAgencyOutreach As New WIC.AgencyOutreach.frmPrintAgencyListing()
        frmAgencyOutreach.ShowDialog()
        frmAgencyOutreach.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the two-month, two-year dialog preset to the average participants per formula type
    ''' report, with clinic-mode help rooted at the application base directory. The dialog produces
    ''' the report itself. Dispose runs only on a normal return, and exceptions are rethrown.
    ''' </summary>
    Private Sub GenerateAverageParticipantsPerFormulaType()
        Try
            Dim frmAveragePerFormulaType As frmReportDialogWithTwoMonthsTwoYears
            frmAveragePerFormulaType = New frmReportDialogWithTwoMonthsTwoYears()
            frmAveragePerFormulaType.Text = AverageParticipantsPerFormulaTypeSubItemText1
            frmAveragePerFormulaType.ReportType = ClinicReportTypeEnum.AverageParticipantsPerFormulaType
            frmAveragePerFormulaType.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.Participant, HelpIntegration.MainExecutableModeEnum.Clinic)
            frmAveragePerFormulaType.HelpProvider1.SetHelpKeyword(frmAveragePerFormulaType, "Common\Generate_AverageParticipantsPerFoodInstrumentType_Report_SCREEN.htm")
            frmAveragePerFormulaType.ShowDialog()
            frmAveragePerFormulaType.Dispose()
        Catch exc As Exception
            Throw exc
        End Try
    End Sub


    ''' <summary>
    ''' Runs the prenatal peer counselor referrals report. After OK, if the dialog returned
    ''' referrals and labels were requested first, it prints address labels from a de-duplicated,
    ''' padded list and may pause with a prompt. It then refreshes the staff name and sends the main
    ''' report to printer, PDF, spreadsheet or viewer. Errors go to Rethrow, and the Finally clears
    ''' the dialog's referral collection.
    ''' </summary>
    Private Sub GeneratePWPCReferrals()
        Dim frmPWPCReferrals As New frmPWPCReferrals
        Dim ReportSettings As New WIC.Windows.Reporting.PrintSettings
        Dim repParam As New WIC.Reporting.ReportParameter
        Dim ReportParams As WIC.Reporting.ReportParameter()

        ' The heading is read once before the dialog opens. It serves both as RPTHEADING and as
        ' the heading for spreadsheet output.
        Dim ReportSubHeader As String = WIC.LocalCache.BusinessRules.GetReportHeading
        Dim StartDate, EndDate As Date

        With frmPWPCReferrals
            ' The null-conditional operator leaves the dialog icon as Nothing when this form has
            ' no icon; otherwise the dialog gets a clone.
            .Icon = Me.Icon?.Clone
            .Text = "Generate Prenatal Women Peer Counselor Referrals Report"
            .CheckFromDateGreaterThanToday = True
            .CheckToDateGreaterThanToday = True
            .StateOfficeReportType = StateOfficeReportEnum.PrenatalWomenPeerCounselorReferralReport
            .PCCReportType = PeerCounselorContactReportTypeEnum.PrenatalWomenPeerCounselorReferralReport
            Try
                If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    ' Label printing and the pause prompt are skipped when the dialog returned no
                    ' referrals, but the main report below still runs.
                    If Not .PWPCReferrals.Count = 0 Then
                        If .CtlAddressLabels.chkGenerateLabelsFirst.Checked Then
                            Dim ReportEngine1 As WIC.Windows.Reporting.ReportEngine = New WIC.Windows.Reporting.ReportEngine
                            Dim LabelType As String = .CtlAddressLabels.LabelType
                            Dim theLabelEnumType As lteLabelTypeEnumType
                            ' Maps the selected label-type string to the enum. A string matching
                            ' none of the three constants leaves theLabelEnumType at its default
                            ' value.
                            If LabelType = Avery4013 Then
                                theLabelEnumType = lteLabelTypeEnumType.Avery4013
                            ElseIf LabelType = Avery5160 Then
                                theLabelEnumType = lteLabelTypeEnumType.Avery5160
                            ElseIf LabelType = Avery5163 Then
                                theLabelEnumType = lteLabelTypeEnumType.Avery5163
                            End If
                            Dim labelsReferrals As New WIC.Breastfeeding.PeerCounselorReferrals
                            Dim initializerReferrals As New WIC.Breastfeeding.PeerCounselorReferrals
                            Dim WICIDCurrent As Integer
                            ' StartingLabelPosition counts from 1, and initialCount becomes the
                            ' number of slots to leave blank on the first sheet: position 4 gives
                            ' 3 blank labels before the first address.
                            If .CtlAddressLabels.StartingLabelPosition > 0 Then
                                Dim initialCount As Integer = .CtlAddressLabels.StartingLabelPosition
                                If initialCount >= 1 Then
                                    initialCount -= 1
                                Else
                                    initialCount = initialCount
                                End If

                                labelsReferrals = .PWPCReferrals
                                ' Sorting by StateWICID puts all referrals for the same
                                ' participant next to each other, and the loop below relies on
                                ' that adjacency to keep one label per participant.
                                labelsReferrals.Sort("StateWICID", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

                                Dim iCount As Integer
                                ' Keeps the first referral in each run of equal StateWICID values:
                                ' IDs 101, 101, 102, 103, 103 produce labels for 101, 102 and 103.
                                ' The first element is always taken, and it seeds WICIDCurrent for
                                ' the comparisons after it.
                                For iCount = 0 To labelsReferrals.Count - 1
                                    If iCount > 0 Then
                                        If Not WICIDCurrent = labelsReferrals.Item(iCount).StateWICID Then
                                            initializerReferrals.Add(labelsReferrals.Item(iCount))
                                            WICIDCurrent = labelsReferrals.Item(iCount).StateWICID
                                        End If
                                    Else
                                        initializerReferrals.Add(labelsReferrals.Item(iCount))
                                        WICIDCurrent = labelsReferrals.Item(iCount).StateWICID
                                    End If
                                Next

                                ' One blank referral with empty fields is inserted at the front
                                ' for each skipped slot, so the first real address lands on the
                                ' requested starting position.
                                For blankIndex As Integer = 0 To initialCount - 1 ' Add blank participant
                                    Dim blankReferral As New WIC.Breastfeeding.PeerCounselorReferral
                                    blankReferral.AgencyID = ""
                                    blankReferral.AgencyName = ""
                                    blankReferral.ClinicID = ""
                                    blankReferral.ClinicName = ""
                                    blankReferral.StateWICID = ""
                                    blankReferral.Address = ""
                                    blankReferral.City = ""
                                    blankReferral.State = ""
                                    blankReferral.ZIPCode = ""
                                    blankReferral.CityStZIP = ""
                                    initializerReferrals.Insert(0, blankReferral)
                                Next
                            End If
                            ReportSettings.PaperOrientation = PaperOrientation.Landscape
                            ' Labels go to the printer chosen in the label printer combo, in
                            ' landscape, through a direct ReportEngine call. The definition
                            ' receives True and the chosen label type, whereas the main report
                            ' below passes False and a fixed label type.
                            ReportSettings.PrinterName = .CtlAddressLabels.cboLabelPrinters.SelectedValue
                            ReportEngine1.CreateReport(New PWPCReferralsReportDefinition(initializerReferrals, Nothing, True, theLabelEnumType), ReportSettings)
                            ReportEngine1 = Nothing
                        End If
                        ' The prompt text comes from a numbered resource string and appears only
                        ' when the address-label control asks to pause after printing labels.
                        If .CtlAddressLabels.PauseAfterPrintingLabels Then
                            Dim RM As New WIC.Common.ResourceManager
                            MsgBox(RM.GetString(10588))
                        End If
                    End If

                    StartDate = .StartDate
                    EndDate = .EndDate
                    ' Refreshes mStaffMemberName so that parUser and the spreadsheet output carry
                    ' the current profile name.
                    GetStaffMember()


                    ' Four parameters, indexes 0 through 3. MonthYear carries the start and end
                    ' dates joined by " - ".
                    ReportParams = New WIC.Reporting.ReportParameter(3) {}
                    ReportParams(0) = New WIC.Reporting.ReportParameter
                    ReportParams(0).Name = "parUser"
                    ReportParams(0).Value = mStaffMemberName

                    ReportParams(1) = New WIC.Reporting.ReportParameter
                    ReportParams(1).Name = "RPTHEADING"
                    ReportParams(1).Value = ReportSubHeader

                    ReportParams(2) = New WIC.Reporting.ReportParameter
                    ReportParams(2).Name = "rptName"
                    ReportParams(2).Value = PWPCReferralsText

                    ReportParams(3) = New WIC.Reporting.ReportParameter
                    ReportParams(3).Name = "MonthYear"
                    ReportParams(3).Value = StartDate.ToString("MM/dd/yyyy") + " - " + EndDate.ToString("MM/dd/yyyy")

                    If .ReportDestination = OutputDestination.Printer Then
                        WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New PWPCReferralsReportDefinition(.PWPCReferrals, ReportParams, False, lteLabelTypeEnumType.Avery5160), PrinterType.Report, 1, PaperOrientation.Landscape, DuplexSetting.SimplexEmulation)
                    ElseIf .ReportDestination = OutputDestination.File Then
                        ' For file output the dialog's format decides the writer: PDF goes through
                        ' ReportManager, and xls is written by the dialog's own SaveExcelOutput
                        ' with the heading and staff name. Any other format writes nothing.
                        If .OutputFileFormat = OutputFileFormat.pdf Then
                            WIC.Windows.Reporting.ReportManager.SendReportToFile(New PWPCReferralsReportDefinition(.PWPCReferrals, ReportParams, False, lteLabelTypeEnumType.Avery5160), OutputFileFormat.pdf, Nothing)
                        ElseIf .OutputFileFormat = OutputFileFormat.xls Then
                            .SaveExcelOutput(ReportSubHeader, mStaffMemberName)
                        End If
                    ElseIf .ReportDestination = OutputDestination.DialogBoxViewer Then
                        WIC.Windows.Reporting.ReportManager.SendReportToViewer(New PWPCReferralsReportDefinition(.PWPCReferrals, ReportParams, False, lteLabelTypeEnumType.Avery5160), PrinterType.Report, 1, PaperOrientation.Landscape, False)
                    End If

                End If
            Catch exc As Exception
                Rethrow(exc)
            Finally
                ReportSettings = Nothing
                ReportParams = Nothing
                ' Clearing PWPCReferrals in the Finally drops the dialog's reference to the result
                ' set whether generation succeeded or not. The dialog itself is disposed after the
                ' Try block.
                If Not .PWPCReferrals Is Nothing Then
                    .PWPCReferrals = Nothing
                End If
            End Try
            .Dispose()
        End With
    End Sub


    ''' <summary>
    ''' Shows the initial certification processing dialog for the current staff member's agency. The
    ''' agency is read from ApplicationManager at call time rather than from mAgencyID.
    ''' </summary>
    Public Sub GenerateInitialCertificationProcessReportDialog()
        Dim frmICertRptDlg As New frmInitialCertificationReportDialog

        frmICertRptDlg.AgencyID = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
        frmICertRptDlg.ShowDialog()
        frmICertRptDlg.Dispose()
    End Sub

    ''' <summary>
    ''' Runs the state-office participation by priority, category and ethnicity report. The dialog
    ''' supplies a month, a scope (clinic, agency, grantee or state) and an output destination. The
    ''' service returns the report as an XML string, which a Translator loads into a ReportData that
    ''' supplies rows, parameters and report name to each output path. Exceptions are rethrown, and
    ''' Dispose runs only on normal completion.
    ''' </summary>
    Private Sub GenerateParticipationByPriorityCategoryEthnicityReport()
        Dim repDlg As frmReportDialogWithReportByClinic
        Dim reportMonth as String
        Dim invokedFromType As InvokedFromTypeEnum
        Dim screenType as WIC.Common.StateOfficeReportEnum
        Dim reportData As New WIC.Reporting.ReportData()
        Dim reportCollection As String
        Dim clinicId As String = String.Empty, agencyId As String = String.Empty, granteeId As String = String.Empty
        Dim translator as New DRALENIA.BPDS.DataAccess.Translator()
        Try
            repDlg = New frmReportDialogWithReportByClinic
            repDlg.Text = ParticipationByCategoryPriorityEthnicityReportText
            repDlg.HelpProvider = "SO\Generate_Participation_by_Priority_Category_Ethnicity_Group_Report_SCREEN.htm"
            repDlg.HelpNameSpace = WIC.Common.HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.Participant, HelpIntegration.MainExecutableModeEnum.StateOffice)
            repDlg.MonthFrequency = MonthFrequencyEnum.PreviousMonth
            repDlg.StateOfficeReportType = ClinicReportTypeEnum.ParticipationByCategoryPriorityEthnicityReport
            repDlg.IsGranteeReport = True
            repDlg.IgnoreAllOption = True
            repDlg.ShowSpreadsheetOption = True
            repDlg.LessThanOrEqualPCCurrentYear = True
            if repDlg.ShowDialog() = System.Windows.Forms.DialogResult.OK then
                ' Builds a year-then-month key and zero-pads single-digit months: month 3 appends
                ' "03" to the selected year, while month 11 appends "11".
                reportMonth = repDlg.SelectedYear & IIf(repDlg.cboMonth.SelectedValue.ToString.Length = 1, "0", "") & repDlg.cboMonth.SelectedValue
                invokedFromType = InvokedFromTypeEnum.Report
                ' Scope decides which IDs are sent. Clinic scope sends agency and clinic, agency
                ' scope sends agency only, grantee scope sends grantee only and state scope sends
                ' none. For clinic and agency scope, the grantee ID is added only when grantees
                ' are enabled in the local business rules, and any ID not set stays an empty
                ' string.
                If repDlg.rdoClinic.Checked Then
                    screenType = WIC.Common.StateOfficeReportEnum.ClinicReport
                    ' Clinic scope reads the agency from the agency combo box, whereas agency
                    ' scope reads repDlg.AgencyId.
                    agencyId = repDlg.cboAgency.SelectedValue
                    clinicId = repDlg.cboClinic.SelectedValue
                    If LocalCache.BusinessRules.GetIncludeGranteesEnabled Then
                        granteeId = repDlg.GranteeId
                    End If
                Else If repDlg.rdoAgency.Checked Then
                    screenType = WIC.Common.StateOfficeReportEnum.AgencyReport
                    agencyId = repDlg.AgencyId
                    If LocalCache.BusinessRules.GetIncludeGranteesEnabled Then
                        granteeId = repDlg.GranteeId
                    End If
                Else If repDlg.rdoGrantee.Checked Then
                    screenType = WIC.Common.StateOfficeReportEnum.GranteeReport
                    granteeId = repDlg.GranteeId
                Else If repDlg.rdoState.Checked Then
                    screenType = WIC.Common.StateOfficeReportEnum.StateReport
                End If
                reportCollection = ServiceAgents.ServiceInstance.CaseLoadServices().GetParticipationByPriorityCategoryEthnicityReportData(reportMonth, invokedFromType, agencyId, screenType, clinicId, granteeId)
                ' fromXML fills reportData from the returned XML string. The same object is then
                ' read for data, parameters and report name in every branch below.
                translator.fromXML(reportCollection, reportData)

                With repDlg.CtlReportDestination
                    If .OutputDestination = OutputDestination.Printer Then
                        WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New ParticipationByCategoryPriorityEthnicityReportDefinition(reportData.GetReportData(), reportData.GetReportParameters(), reportData.ReportName), PrinterType.Report, 1, PaperOrientation.Landscape, DuplexSetting.SimplexEmulation)
                    ElseIf .OutputDestination = OutputDestination.File Then
                        WIC.Windows.Reporting.ReportManager.SendReportToFile(New ParticipationByCategoryPriorityEthnicityReportDefinition(reportData.GetReportData(), reportData.GetReportParameters(), reportData.ReportName), OutputFileFormat.pdf, Nothing)
                    ElseIf .OutputDestination = OutputDestination.Spreadsheet then
                        ' Spreadsheet output is written by the dialog itself, which receives the
                        ' data, parameters, report name and current staff member name.
                        repDlg.SaveExcelOutput(reportData.GetReportData(), reportData.GetReportParameters(), reportData.ReportName, mStaffMemberName)
                    ElseIf .OutputDestination = OutputDestination.DialogBoxViewer Then
                        WIC.Windows.Reporting.ReportManager.SendReportToViewer(New ParticipationByCategoryPriorityEthnicityReportDefinition(reportData.GetReportData(), reportData.GetReportParameters(), reportData.ReportName), PrinterType.Report, 1, PaperOrientation.Landscape, False)
                    End If
                End With
            End If
            repDlg.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' Order matters here. GetStaffMember fills the name the reports use, GetReportStrings loads
    ''' the runtime texts that AddItemsToClinicReportList needs for the mid-certification row, and
    ''' the list is built last. The wait cursor is reset in the Finally even if a step fails.
    ''' </summary>
    Private Sub frmGenerateReports_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        ' Set the Help File for this application
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + "..\help\Clinic.chm"

        Try
            mResourceManager = New ResourceManager
            ' The icon is fetched by numeric resource ID from the resource manager created on the
            ' line above.
            Me.Icon = mResourceManager.GetIcon(CType(4042, Int64))
            Me.Text = WindowTitle

            GetStaffMember()
            GetReportStrings()
            AddItemsToClinicReportList()

        Catch exc As Exception
            HandleException(exc, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Runs the report for the selected row. A row whose Tag is a ReportInvoker calls CreateReport
    ''' and returns, and any other row is dispatched by its text. Exceptions from the report
    ''' methods, including those the Generate methods rethrow, end here in HandleException. The
    ''' cursor is reset in the Finally.
    ''' </summary>
    Private Sub lstReportSelection_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstReportSelection.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim item As ListViewItem
            Dim theTag As Object

            ' SelectedItems(0) throws when no row is selected, and that error goes to
            ' HandleException.
            item = lstReportSelection.SelectedItems(0)
            theTag = item.Tag

            ' Is this item a report
            If Not (theTag Is Nothing) Then
                If (TypeOf theTag Is ReportInvoker) Then
                    Dim theReport As ReportInvoker
                    theReport = CType(theTag, ReportInvoker)
                    theReport.CreateReport()
                    ' Return skips the text dispatch, and the Finally still resets the cursor.
                    Return
                End If
            End If

            'Item is not a ReportInvoker. Try to call the item directly
            Select Case item.Text

                ' Cases are compared in order, and row text matching no Case does nothing.
                ' MidCertificationAssessmentText is a runtime field, which VB allows as a Case
                ' expression.
                Case UpcomingHighRiskAppointmentsItemText
                    CallUpcomingHighRiskAppointments()

                Case AppointmentKeptItemText
                    CallKeptVsMissedAppointment()

                Case UpcomingAppointmentsItemText
                    CallUpcomingAppointments()

                Case DelayedBloodWorkItemText
                    GenerateDelayedBloodReport()

                Case CertificationDueSummaryItemText
                    GenerateCertificationDueSummary()

                Case ReferralsItemText
                    GenerateReferralReport()

                Case ClientSummaryByServiceTypeItemText
                    GenerateClientSummaryByServiceTypeReport()

                Case BreastPumpIssuanceListItemText
                    GenerateBreastpumpIssuanceReport()

                Case BreastfeedingSuppliesIssuanceItemText
                    GenerateBreastfeedingSuppliesIssuanceReport()

                Case BreastPumpsReturnedToManufacturerItemText
                    GenerateBreastpumpsReturnedToManufacturerReport()

                Case BreastPumpIssuanceToBreastfeedingCounselorsItemText
                    GenerateBreastpumpIssuanceToBreastfeedingCounselors()

                Case PendingCertificationItemText
                    GeneratePendingCertificationReport()

                Case ParticipantHighRiskText
                    GenerateParticipantHighRiskReport()

                Case GroupClassRosterItemText
                    ShowGroupClassRosterDialog()

                Case ClassAttendanceItemText
                    ShowClassAttendanceReportDialog()

                Case CertProcessStandardsItemText
                    GenerateInitialCertificationProcessReportDialog()

                Case PWPCReferralsText
                    GeneratePWPCReferrals()

                Case AverageParticipantsPerFormulaType
                    GenerateAverageParticipantsPerFormulaType()

                Case ParticipationByCategoryPriorityEthnicityReportText
                    GenerateParticipationByPriorityCategoryEthnicityReport()

                Case MidCertificationAssessmentText
                    GenerateMidCertificationAssessmentReport()

                Case OneToOneReconText
                    GenerateOneToOneReconReport()
            End Select
        Catch exc As Exception
            HandleException(exc, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Fires when the form is closing
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">cancel event arguments</param>
    Private Sub frmGenerateReports_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Releases the form's reference to the resource manager created in Load.
        If Not mResourceManager Is Nothing Then mResourceManager = Nothing
    End Sub

#End Region

#Region "Report One to One Reconciliation"

    ''' <summary>
    ''' Builds the one-to-one reconciliation report for direct distribution. After OK it derives the
    ''' first and last day of the chosen month, fetches reconciliation data for that span, copies
    ''' twelve named columns into the typed dataset and sends it with four parameters to the chosen
    ''' destination. Cancel skips everything except disposing the dialog.
    ''' </summary>
    Private Sub GenerateOneToOneReconReport()

        Dim dsOneTo1Rpt As DataSet
        Dim ReportDialog As New frmReportDialogWithMonthYear()
        Dim sIssuanceType As ClinicIssuanceType
        Dim dssOneTo1Rpt As WIC.DirectDistribution.dsOneTo1ReconciliationDD
        Dim repParam As New WIC.Reporting.ReportParameter
        Dim selectedMonth As Integer
        Dim selectedYear As Integer
        Dim StartMonthDate, EndOfMonthDate As Date
        Dim ReportPath As String = String.Empty
        dsOneTo1Rpt = New DataSet
        ' The report file path is resolved relative to the application base directory.
        ReportPath = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\rptOneToOneReconDD.rpt"
        dssOneTo1Rpt = New WIC.DirectDistribution.dsOneTo1ReconciliationDD

        'Here set the issuancetype
        sIssuanceType = ClinicIssuanceType.DirectDistribution


        ReportDialog.Text = "Generate One to One Reconciliation Report"
        ReportDialog.HelpNameSpace = WIC.Common.HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.Participant, HelpIntegration.MainExecutableModeEnum.StateOffice)
        ReportDialog.HelpProvider = "so/generate_one_to_one_reconciliation_report_screen.htm"

        If ReportDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            ' The year comes from the numeric up-down and the month from the combo's selected
            ' value, both as integers.
            selectedYear = Convert.ToInt32(ReportDialog.nudYear.Value)
            selectedMonth = CInt(ReportDialog.cboMonth.SelectedValue)
            ' Start and end are built from the string month/01/year and turned into Dates by VB's
            ' implicit string-to-Date conversion.
            StartMonthDate = CStr(selectedMonth) & "/" & "01" & "/" & CStr(selectedYear)
            EndOfMonthDate = CStr(selectedMonth) & "/" & "01" & "/" & CStr(selectedYear)
            ' Adding one month and subtracting one day gives the month's last day: month 4 yields
            ' the 30th, and month 2 yields the 28th or 29th depending on the year.
            EndOfMonthDate = EndOfMonthDate.AddMonths(1).AddDays(-1)
            'Get the data
            dsOneTo1Rpt = ServiceAgents.ServiceInstance.FoodInstrumentServices.GetOneToOneReconciliationDirectDistData(StartMonthDate, EndOfMonthDate)

            ' Rows are copied only when data came back with at least one row. Otherwise the typed
            ' table stays empty and the report is still sent.
            If (Not (dsOneTo1Rpt Is Nothing)) AndAlso dsOneTo1Rpt.Tables(0).Rows.Count > 0 Then


                ' Each source row is copied column by column into a new row of the typed table, so
                ' the source table must contain all twelve column names used here.
                For Each row As DataRow In dsOneTo1Rpt.Tables(0).Rows
                    Dim newRow As DataRow
                    newRow = dssOneTo1Rpt.Tables(0).NewRow()
                    newRow("ParticipationYearMonth") = row("ParticipationYearMonth")
                    newRow("ParticipationDate") = row("ParticipationDate")
                    newRow("SerialNo") = row("SerialNo")
                    newRow("PaidDate") = row("PaidDate")
                    newRow("PaidAmt") = row("PaidAmt")
                    newRow("ObligationAmt") = row("ObligationAmt")
                    newRow("Status") = row("Status")
                    newRow("StatusID") = row("StatusID")
                    newRow("IssuedDate") = row("IssuedDate")
                    newRow("VoidedDate") = row("VoidedDate")
                    newRow("LastUsedDate") = row("LastUsedDate")
                    newRow("ExpirationDate") = row("ExpirationDate")
                    dssOneTo1Rpt.Tables(0).Rows.Add(newRow)
                Next
            End If


            Dim ReportParams As WIC.Reporting.ReportParameter() = New WIC.Reporting.ReportParameter(3) {}

            ReportParams(0) = New WIC.Reporting.ReportParameter
            ReportParams(0).Name = "RPTHEADING"
            ReportParams(0).Value = WIC.LocalCache.BusinessRules.GetReportHeading()

            ReportParams(1) = New WIC.Reporting.ReportParameter
            ReportParams(1).Name = "REPORTPERIOD"
            ' MonthName with False returns the full month name, so month 4 gives "Month of April"
            ' followed by the year.
            ReportParams(1).Value = "Month of " & MonthName(selectedMonth, False) & " " & CStr(selectedYear)

            ReportParams(2) = New WIC.Reporting.ReportParameter
            ReportParams(2).Name = "USERNAME"
            ReportParams(2).Value = mStaffMemberName

            ReportParams(3) = New WIC.Reporting.ReportParameter
            ReportParams(3).Name = "ENDOFLISTING"
            ' ENDOFLISTING is always "Y" in this method.
            ReportParams(3).Value = "Y"

            If ReportDialog.ReportDestination = OutputDestination.Printer Then
                ' These ReportManager overloads take the dataset, the parameters and the report
                ' file path instead of a report definition object. The viewer call also passes a
                ' window title.
                WIC.Windows.Reporting.ReportManager.SendReportToPrinter(dssOneTo1Rpt, ReportParams, ReportPath, PrinterType.Report, 1, PaperOrientation.Portrait, DuplexSetting.SimplexEmulation)
            ElseIf ReportDialog.ReportDestination = OutputDestination.File Then
                WIC.Windows.Reporting.ReportManager.SendReportToFile(dssOneTo1Rpt, ReportParams, ReportPath, OutputFileFormat.pdf, "")
            ElseIf ReportDialog.ReportDestination = OutputDestination.DialogBoxViewer Then
                WIC.Windows.Reporting.ReportManager.SendReportToViewer(dssOneTo1Rpt, ReportParams, ReportPath, PrinterType.Report, "One to One Reconciliation Report - Direct Distribution", 1, PaperOrientation.Portrait, False)
            End If
        End If
        ' Dispose runs after both the OK and Cancel paths, but not when an exception leaves the
        ' method.
        ReportDialog.Dispose()

    End Sub

#End Region

    Private Sub GenerateMidCertificationAssessmentReport()
        ' Delegates entirely to ParticipantReportDialogs, passing the form icon and the clinic
        ' mid-certification report type.
        ParticipantReportDialogs.GenerateMidCertificationAssessmentReport(Me.Icon, CrystalReportTypeEnum.MidCertificationAssessmentReportClinic)
    End Sub

End Class
