' Collects a clinic selection, a from/to date range and, for one report type, an appointment
' resource, then fetches appointment data through the service agents and produces the chosen
' report. The caller sets ReportType, and optionally AgencyId, before the form loads, because the
' Load handler reads mReportType to hide panels, shrink the form, set the title, fill the lists
' and pick the date rule. On OK, Verify either throws a FormVerificationException holding every
' broken rule or lets the Select Case run one generator. Any exception goes to the base
' HandleException and leaves the dialog open. mReportType, mDateValidationGreaterThanToday,
' mClinicListItems and mAgencyId are shared between loading, checking and generating.
#Region " Imports "

Imports WIC.Windows.Reporting
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess


#End Region

Namespace WIC.Windows.Calendar
Public Class frmReportDialog
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Used as the window title when the Load handler configures the Kept vs. Missed report.
    ''' </summary>
    Private Const MissedAppointmentsTitle As String = "Generate Kept vs. Missed Appointments Report"
    Private Const ClassAttendenceTitle As String = "Generate Class Attendance Report"
    Private Const NoShowTitle As String = "Generate No Show Report"
    Private Const UpcomingAppointmentsTitle As String = "Generate Upcoming Appointments Report"
    Private Const UpcomingHighRiskApptsTitle As String = "Generate Upcoming High Risk Appointments Report"
    ''' <summary>
    ''' Passed as the parReportName value of the Kept vs. Missed report.
    ''' </summary>
    Private Const KeptvsMissedAppointments As String = "Kept vs. Missed Appointments"
    ''' <summary>
    ''' Held as text and turned into a number with CDbl in the KeyPress handler before it is
    ''' compared with the pressed character's code.
    ''' </summary>
    Private Const EnterKey As String = "13"

    ''' <summary>
    ''' Taken from the current staff member's location when the form is constructed. Setting the
    ''' AgencyId property before Load replaces it, and it then drives the clinic filter, the
    ''' agency-name lookup and the service queries.
    ''' </summary>
    Private mAgencyId As String = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
    Private mClinicId As String = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.ClinicId
    Private mDialogTitle As String
    ''' <summary>
    ''' Drives three things: the layout chosen in Load, the rules applied in Verify, and the
    ''' generator picked in btnOK_Click.
    ''' </summary>
    Private mReportType As AppointmentReportTypeEnum
    Private mReportManager As New ReportManager
    ''' <summary>
    ''' Assigned in Load and used there for the form icon. Verify declares its own local of the same
    ''' name, which hides this field.
    ''' </summary>
    Private mResourceManager As WIC.Common.ResourceManager
    ''' <summary>
    ''' Starts as an empty collection. LoadClinics replaces it with the loaded or agency-filtered
    ''' list and binds it to lstClinics. Closing sets it to Nothing.
    ''' </summary>
    Private mClinicListItems As New WIC.Utilities.ServiceSites
    ''' <summary>
    ''' True means both dates must be today or later; False means neither may be after today. It is
    ''' set only in Load, so report types not handled there keep the default False.
    ''' </summary>
    Private mDateValidationGreaterThanToday As Boolean
    Private mAgencyName As String


#Region " Constructor "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region " Properties "

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property
    Public Property AgencyName() As String
        Get
            Return mAgencyName
        End Get
        Set(ByVal Value As String)
            mAgencyName = Value
        End Set
    End Property
    Public Property DialogTitle() As String
        Get
            Return mDialogTitle
        End Get
        Set(ByVal Value As String)
            mDialogTitle = Value
        End Set
    End Property

    Public Property ReportType() As AppointmentReportTypeEnum
        Get
            Return mReportType
        End Get
        Set(ByVal Value As AppointmentReportTypeEnum)
            mReportType = Value
        End Set
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Reads every service site from the local reference cache and narrows the list to the current
    ''' AgencyId. It then rewrites each name as "Id - Name" and binds the result to lstClinics with
    ''' nothing selected. For example, site 12 named North is displayed as "12 - North", while the
    ''' value member stays 12.
    ''' </summary>
    Private Sub LoadClinics()
        Dim mLocalData As New LocalCache.LocalReferenceData
        Dim mClinicFilters As Filters

        Try

            'get all the Clinic list objects
            mLocalData.GetData(LocalCache.LocalReferenceData.TableEnum.clsServiceSite, Utilities.Mapping.ServiceSiteMapping.GetMappings, mClinicListItems, Nothing, False)

            ' An empty AgencyId skips the filter, so every cached service site stays in the list.
            If AgencyId <> String.Empty Then
                'get the filtered list for the DropDownList
                mClinicFilters = New Filters
                mClinicFilters.Add(New Filter("AgencyId", OperatorType.Equal, AgencyId), ComparerType.And)
                ' The DirectCast works only if Search returns a ServiceSites collection; any other
                ' type raises an InvalidCastException, which is rethrown to the Load handler.
                mClinicListItems = DirectCast(mClinicListItems.Search(mClinicFilters), Utilities.ServiceSites)
                mClinicFilters = Nothing
            End If

            Dim mServiceSite As Utilities.ServiceSite
            For Each mServiceSite In mClinicListItems
                ' The rename happens before the binding, so the DisplayMember "Name" already shows
                ' the prefixed text.
                mServiceSite.Name = mServiceSite.ServiceSiteId.ToString + " - " + mServiceSite.Name.ToString
            Next

            'define the binding of combobox and list object
            With lstClinics
                ' A new BindingContext gives the list its own currency manager, apart from the
                ' form's, so its position is not tied to other controls bound to the same data.
                .BindingContext = New BindingContext
                .DisplayMember = "Name"
                .ValueMember = "ServiceSiteId"
                .DataSource = mClinicListItems
                ' No clinic is preselected. Every report type other than Class Attendance
                ' therefore fails Verify until the user picks at least one clinic.
                .SelectedIndex = -1
            End With

        Catch ex As Exception
            'do not handle the exception. Allow the calling method to handle it.
            Throw ex
        Finally
            mLocalData = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Reads cached agencies filtered on AgencyId and copies the matching Name into AgencyName. If
    ''' several rows match, the last one wins; if none match, AgencyName keeps whatever value it had
    ''' before.
    ''' </summary>
    Private Sub GetAgencyName()
        Dim mLocalData As New LocalCache.LocalReferenceData
        Dim mAgencyFilters As Filters
        Dim mAgencies As New WIC.Utilities.Agencies

        Try
            mAgencyFilters = New Filters
            mAgencyFilters.Add(New Filter("AgencyId", OperatorType.Equal, AgencyId), ComparerType.And)
            mLocalData.GetData(LocalCache.LocalReferenceData.TableEnum.clsAgency, Utilities.Mapping.AgencyMapping.GetMappings, mAgencies, mAgencyFilters, False)
            ' With no match, the loop is skipped and the AgencyName report parameter later carries
            ' the earlier value, which may be Nothing.
            If mAgencies.Count > 0 Then
                Dim Agency As Utilities.Agency
                For Each Agency In mAgencies
                    AgencyName = Agency.Name
                Next
            End If

            mAgencyFilters = Nothing

        Catch ex As Exception
            'do not handle the Exception. Allow the calling method to handle it.
            Throw ex
        Finally
            mAgencies = Nothing
            mLocalData = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Gathers every failed check into a Rules collection rather than stopping at the first. The
    ''' Finally block throws one FormVerificationException when at least one rule exists, so
    ''' btnOK_Click skips report generation.
    ''' </summary>
    Private Sub Verify()
        Dim Rules As New Rules
        Dim mResourceManager As New WIC.Common.ResourceManager

        Try
            ClearHalo()
            Rules.Clear()

            'on the Class Attandance report, Clinics is an option list.
            If mReportType <> AppointmentReportTypeEnum.arClassAttendanceReport Then
                If lstClinics.SelectedItems.Count = 0 Then
                    ' Message 10041 has its "{Control Label}" placeholder replaced. The rule is
                    ' keyed by lstClinics.Tag, while the date rules use literal keys.
                    Rules.Add(Rule.LevelTypeEnum.Client, mResourceManager.GetString(10041D).Replace("{Control Label}", "Clinic(s)"), "", CStr(lstClinics.Tag))
                End If
            End If

            If uccFromDate.Text.Trim.Equals(String.Empty) Then
                Rules.Add(Rule.LevelTypeEnum.Client, mResourceManager.GetString(10032D).Replace("{Control Label}", lblFrom.Text + " date"), "", CStr("FromDate"))
            End If

            If uccToDate.Text.Trim.Equals(String.Empty) Then
                Rules.Add(Rule.LevelTypeEnum.Client, mResourceManager.GetString(10032D).Replace("{Control Label}", lblTo.Text + " date"), "", CStr("ToDate"))
            End If

            'check for valid date ranges
            If Not (uccFromDate.Text.Trim.Equals(String.Empty)) And Not (uccToDate.Text.Trim.Equals(String.Empty)) Then

                'if from date is a date before today then error
                If mDateValidationGreaterThanToday Then
                    If CDate(uccFromDate.Text) < Today.Date Then
                        Rules.Add(Rule.LevelTypeEnum.Client, mResourceManager.GetString(10155D), "", CStr("FromDate"))
                        'if the to date is a date before today then error
                    ElseIf CDate(uccToDate.Text) < Today.Date Then
                        Rules.Add(Rule.LevelTypeEnum.Client, mResourceManager.GetString(10155D), "", CStr("ToDate"))
                    End If
                    'default validation: from and to dates may not be in the future
                Else
                    ' Here future dates are rejected. A From date of tomorrow adds 10005 on
                    ' FromDate, and the To date is not tested against today.
                    If CDate(uccFromDate.Text) > Today.Date Then
                        Rules.Add(Rule.LevelTypeEnum.Client, mResourceManager.GetString(10005D), "", CStr("FromDate"))
                    ElseIf CDate(uccToDate.Text) > Today.Date Then
                        Rules.Add(Rule.LevelTypeEnum.Client, mResourceManager.GetString(10005D), "", CStr("ToDate"))
                    End If
                End If

                'also make sure that the from date is before the to date
                If CDate(uccFromDate.Text) > CDate(uccToDate.Text) Then
                    Rules.Add(Rule.LevelTypeEnum.Client, mResourceManager.GetString(10012D), "", CStr("FromDate"))
                End If
            End If

            'only if the report type is UpcomingHighRisk is a resource required to be selected
            If mReportType = AppointmentReportTypeEnum.arUpcomingHighRiskApptsReport Then
                ' If LoadStaffMember found no resources, the combo stays unbound, SelectedIndex
                ' stays -1, and this rule is added on every attempt.
                If cboResource.SelectedIndex < 0 Then
                    Rules.Add(Rule.LevelTypeEnum.Client, mResourceManager.GetString(10041D).Replace("{Control Label}", lblResource.Text), "", CStr(cboResource.Tag))
                End If
            End If

        Catch ex As Exception
            ' A failure while checking, such as CDate on text that is not a date, becomes a rule
            ' with the exception message and an empty key. The user sees it as a verification
            ' error.
            Rules.Add(Rule.LevelTypeEnum.Client, ex.Message, "", "")
        Finally
            ' The throw is in Finally, so it also fires after the Catch above has turned an
            ' exception into a rule.
            If Rules.Count > 0 Then
                Throw New FormVerificationException(Rules)
            End If
            Rules = Nothing
            mResourceManager = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Resolves the current user's first and last name and the selected clinic ids, then loads
    ''' kept-vs-missed data for the agency. It builds six report parameters and sends the report
    ''' definition to the printer, a CSV file or the viewer, depending on the destination control.
    ''' </summary>
    Private Sub GenerateKeptVsMissedReport()
        Dim mAppointmentList As New WIC.Calendar.KeptVsMissedAppointmentsListItems
        Dim mParam As New WIC.Reporting.ReportParameter
        Dim mAuthenticationmanager As New WIC.Shared.Security.AuthenticationManager
        Dim userProfile As New Security.UserProfile
        Dim mStaffMemberDisplay As New System.Text.StringBuilder
        Dim mClinicsSelected As String = String.Empty

        Try
            userProfile = WIC.ServiceAgents.Instance.SystemServicesAgent.GetUserProfile(mAuthenticationmanager.CurrentUser.UserId)
            mStaffMemberDisplay.Append(userProfile.FirstName)
            mStaffMemberDisplay.Append(" ")
            mStaffMemberDisplay.Append(userProfile.LastName)

            mClinicsSelected = GetSelectedClinics()

            ' The to-date text is passed before the from-date text, and the dates go as raw text,
            ' not as converted dates.
            mAppointmentList = WIC.ServiceAgents.Instance.CalendarServicesAgent.GetKeptVsMissedAppointmentList(uccToDate.Text, uccFromDate.Text, mClinicsSelected, mAgencyId)
            'set the report parameters
            Dim mParams(5) As WIC.Reporting.ReportParameter
            ' The array declared above holds six parameters, indices 0 to 5. parFrom and parTo use
            ' the controls' Value, converted with CDate, not their Text.
            mParams(0) = New WIC.Reporting.ReportParameter
            mParams(0).Name = "parReportName"
            mParams(0).Value = KeptvsMissedAppointments
            mParams(1) = New WIC.Reporting.ReportParameter
            mParams(1).Name = "parStaffMember"
            mParams(1).Value = mStaffMemberDisplay.ToString()
            mParams(2) = New WIC.Reporting.ReportParameter
            mParams(2).Name = "parFrom"
            mParams(2).Value = CDate(uccFromDate.Value)
            mParams(3) = New WIC.Reporting.ReportParameter
            mParams(3).Name = "parTo"
            mParams(3).Value = CDate(uccToDate.Value)
            mParams(4) = New WIC.Reporting.ReportParameter
            mParams(4).Name = "parSystemName"
            ' In this report, parSystemName receives the report heading; the high-risk report
            ' fills the same name with the machine name.
            mParams(4).Value = LocalCache.BusinessRules.GetReportHeading

            mParams(5) = New WIC.Reporting.ReportParameter
            mParams(5).Name = "AgencyName"
            mParams(5).Value = Me.AgencyName

            ' When the destination matches none of the three branches, no output is produced, but
            ' btnOK_Click still sets DialogResult to OK.
            If ctlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.ExportToPrinter Then
                Windows.Reporting.ReportManager.SendReportToPrinter(New KeptVsMissedAppointmentsReportDefinition(mAppointmentList, mParams), WIC.Shared.Settings.PrinterType.LaserJet, 1, WIC.Reporting.PaperOrientation.Landscape, WIC.Reporting.DuplexSetting.UseApplication)
            ElseIf ctlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.ExportToFile Then
                Windows.Reporting.ReportManager.SendReportToFile(New KeptVsMissedAppointmentsReportDefinition(mAppointmentList, mParams), WIC.Reporting.OutputFileFormat.Csv, Nothing)
            ElseIf ctlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.ExportToReportViewer Then
                Windows.Reporting.ReportManager.SendReportToViewer(New KeptVsMissedAppointmentsReportDefinition(mAppointmentList, mParams), WIC.Shared.Settings.PrinterType.LaserJet, 1, WIC.Reporting.PaperOrientation.Landscape, False)
            End If

        Catch ex As Exception
            'do not handle the exception, allow the calling method to handle it
            Throw ex
        Finally
            mParam = Nothing
            mAppointmentList = Nothing
            userProfile = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Loads upcoming appointments for the selected clinics and optional resource. It stamps each
    ''' item with the current agency's name, builds five parameters, and sends a portrait report to
    ''' the chosen destination.
    ''' </summary>
    Private Sub GenerateUpcomingHighRiskApptsReport()
        Dim mAppointmentList As New WIC.Calendar.AppointmentListItems
        Dim mParam As New WIC.Reporting.ReportParameter
        Dim mAuthenticationmanager As New WIC.Shared.Security.AuthenticationManager
        Dim userProfile As New Security.UserProfile
        Dim mClinicsSelected As String = String.Empty
        Dim mAgencyFilters As Filters
        Dim mAgenciesList As Utilities.Agencies

        Try
            userProfile = WIC.ServiceAgents.Instance.SystemServicesAgent.GetUserProfile(mAuthenticationmanager.CurrentUser.UserId)
            mClinicsSelected = GetSelectedClinics()

            ' With no resource chosen, 0 is passed as the resource id; otherwise the combo's
            ' SelectedValue, the AppointmentResourceId, is passed.
            If cboResource.SelectedIndex = -1 Then
                mAppointmentList = WIC.ServiceAgents.Instance.CalendarServicesAgent.GetUpcomingAppointments(mAgencyId, mClinicsSelected, uccFromDate.Text, uccToDate.Text, 0, True)
            Else
                mAppointmentList = WIC.ServiceAgents.Instance.CalendarServicesAgent.GetUpcomingAppointments(mAgencyId, mClinicsSelected, uccFromDate.Text, uccToDate.Text, cboResource.SelectedValue, True)
            End If

            'SI01122 The namespace for agencies has been changed from WIC.LocalCache to WIC.Utilities.
            Dim mLocalData As New LocalCache.LocalReferenceData
            Dim mAgencies As New Utilities.Agencies

            ' All cached agencies are loaded unfiltered, then narrowed in memory on the next
            ' lines.
            mLocalData.GetData(LocalCache.LocalReferenceData.TableEnum.clsAgency, Utilities.Mapping.AgencyMapping.GetMappings, mAgencies, Nothing, False)

            'SC01212 - add agency name to current appointment
            mAgencyFilters = New Filters
            ' The filter uses the staff member's own agency, not mAgencyId. If the caller overrode
            ' AgencyId, the name stamped on the items still comes from the staff member's
            ' location.
            mAgencyFilters.Add(New Filter("AgencyId", OperatorType.Equal, WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId), ComparerType.And)
            mAgenciesList = CType(mAgencies.Search(mAgencyFilters), WIC.Utilities.Agencies)
            mAgencies = Nothing

            ' Load Agency Name for Current Agency Id
            If mAgenciesList.Count > 0 Then
                Dim mAppointment As WIC.Calendar.AppointmentListItem
                For Each mAppointment In mAppointmentList
                    ' The first matching agency's name is written onto every appointment item.
                    ' With no match, the items keep whatever AgencyName they already had.
                    mAppointment.AgencyName = mAgenciesList(0).Name
                Next
            End If

            mAgenciesList = Nothing

            'set the report parameters
            Dim mParams(4) As WIC.Reporting.ReportParameter
            ' The array declared above holds five parameters, indices 0 to 4. The staff member
            ' text comes from userProfile.StaffMember, not from first and last name.
            mParams(0) = New WIC.Reporting.ReportParameter
            mParams(0).Name = "RptName"
            mParams(0).Value = "Upcoming High Risk Appointments"
            mParams(1) = New WIC.Reporting.ReportParameter
            mParams(1).Name = "parStaffMember"
            mParams(1).Value = userProfile.StaffMember.ToString()
            mParams(2) = New WIC.Reporting.ReportParameter
            mParams(2).Name = "RPTHEADING"
            mParams(2).Value = LocalCache.BusinessRules.GetReportHeading
            mParams(3) = New WIC.Reporting.ReportParameter
            mParams(3).Name = "RPTSUBHEADING"
            ' Produces a subheading of the form "MM/dd/yyyy - MM/dd/yyyy" from the From and To
            ' controls.
            mParams(3).Value = Format(CDate(uccFromDate.Value), "MM/dd/yyyy") + " - " + Format(CDate(uccToDate.Value), "MM/dd/yyyy")
            mParams(4) = New WIC.Reporting.ReportParameter
            mParams(4).Name = "parSystemName"
            mParams(4).Value = System.Environment.MachineName

            If ctlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.ExportToPrinter Then
                Windows.Reporting.ReportManager.SendReportToPrinter(New UpcomingHighRiskApptsReportDefinition(mAppointmentList, mParams), WIC.Shared.Settings.PrinterType.LaserJet, 1, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.UseApplication)
            ElseIf ctlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.ExportToFile Then
                Windows.Reporting.ReportManager.SendReportToFile(New UpcomingHighRiskApptsReportDefinition(mAppointmentList, mParams), WIC.Reporting.OutputFileFormat.Csv, Nothing)
            ElseIf ctlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.ExportToReportViewer Then
                Windows.Reporting.ReportManager.SendReportToViewer(New UpcomingHighRiskApptsReportDefinition(mAppointmentList, mParams), WIC.Shared.Settings.PrinterType.LaserJet, 1, WIC.Reporting.PaperOrientation.Portrait, False)
            End If

        Catch ex As Exception
            'do not handle the exception, allow the calling method to handle it
            Throw ex
        Finally
            mParam = Nothing
            userProfile = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Joins the ServiceSiteId of each selected clinic with commas, in selection order. Selecting
    ''' sites 12 and 15 gives "12,15". No selection, or a list already released in Closing, gives an
    ''' empty string.
    ''' </summary>
    Private Function GetSelectedClinics() As String
        Dim mClinicList As String = String.Empty
        Dim idxClinic As Integer
        Dim clinicId As String
        Try
            If Not mClinicListItems Is Nothing Then
                For idxClinic = 0 To lstClinics.SelectedItems.Count - 1
                    ' The cast holds because lstClinics is bound to mClinicListItems, whose items
                    ' are ServiceSite objects.
                    clinicId = CType(lstClinics.SelectedItems(idxClinic), WIC.Utilities.ServiceSite).ServiceSiteId
                    If mClinicList.Equals(String.Empty) Then
                        mClinicList = clinicId
                    Else
                        mClinicList = mClinicList + "," + clinicId
                    End If
                Next
            End If

            GetSelectedClinics = mClinicList

        Catch ex As Exception
            'Do not handle exception, let the calling function handle this exception.
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Reads upcoming appointments as a flattened XML string, checks it for an embedded exception,
    ''' and loads it into a dsUpComingApp dataset. It then always opens the report viewer with one
    ''' of two report files, chosen by the group-by-resource box.
    ''' </summary>
    Private Sub GenerateUpcomingApptsReport()
        Dim mAppointmentList As New WIC.Calendar.AppointmentListItems
        Dim mParam As New WIC.Reporting.ReportParameter
        Dim mAuthenticationmanager As New WIC.Shared.Security.AuthenticationManager
        Dim userProfile As New Security.UserProfile
        Dim mStaffMemberDisplay As New System.Text.StringBuilder
        ' GetSelectedClinics runs in the declaration, outside the Try, so a failure there
        ' propagates directly to btnOK_Click.
        Dim mClinicsSelected As String = GetSelectedClinics()
        ' Both report files are resolved from the application base directory's parent Reports
        ' folder, so they must be deployed there.
        Dim mRptFilePath As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\UpComingApp.rpt"
        Dim mRptFilePathCoach As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\UpComingAppResource.rpt"

        Try
            userProfile = WIC.ServiceAgents.Instance.SystemServicesAgent.GetUserProfile(mAuthenticationmanager.CurrentUser.UserId)
            mStaffMemberDisplay.Append(userProfile.FirstName)
            mStaffMemberDisplay.Append(" ")
            mStaffMemberDisplay.Append(userProfile.LastName)

            'Get data from client using the service agent
            Dim mDataSet As WIC.Calendar.dsUpComingApp
            Dim mFlattenedXml As String = String.Empty
            ' Resource 0 is passed, so no resource filter applies, and the last argument is False,
            ' unlike the high-risk call.
            mFlattenedXml = WIC.ServiceAgents.ServiceInstance.CalendarServices.LoadUpcomingAppointments(mAgencyId, mClinicsSelected, uccFromDate.Text, uccToDate.Text, 0, False)

            'Setup_Appointments data translator instance
            Dim DataSetTranslator As New WIC.Common.DataSetTranslator
            Dim stringReader As System.IO.StringReader
            ' Checked before parsing, so an error returned by the service is raised instead of
            ' being read as data.
            DataSetTranslator.CheckForException(mFlattenedXml)

            'Load resulting dataSet from flattened xml string 
            stringReader = New System.IO.StringReader(mFlattenedXml)
            mDataSet = New WIC.Calendar.dsUpComingApp()
            mDataSet.ReadXml(stringReader)

            'set the report parameters
            Dim mParams(4) As WIC.Reporting.ReportParameter
            mParams(0) = New WIC.Reporting.ReportParameter
            mParams(0).Name = "parReportName"
            mParams(0).Value = "Upcoming Appointments List"
            mParams(1) = New WIC.Reporting.ReportParameter
            mParams(1).Name = "parStaffMember"
            mParams(1).Value = mStaffMemberDisplay.ToString()
            mParams(2) = New WIC.Reporting.ReportParameter
            mParams(2).Name = "RPTSUBHEADING"
            mParams(2).Value = Format(CDate(uccFromDate.Value), "MM/dd/yyyy") + " - " + Format(CDate(uccToDate.Value), "MM/dd/yyyy")
            mParams(3) = New WIC.Reporting.ReportParameter
            mParams(3).Name = "RPTHEADING"
            mParams(3).Value = LocalCache.BusinessRules.GetReportHeading
            mParams(4) = New WIC.Reporting.ReportParameter
            mParams(4).Name = "AgencyName"
            mParams(4).Value = Me.AgencyName

            ' When checked, the resource-grouped report file is used; the dataset and parameters
            ' are the same either way.
            If ckGroupByResource.Checked = True Then
                'Send dataset to the reportmanager
                Windows.Reporting.ReportManager.SendReportToViewer(mDataSet, mParams, mRptFilePathCoach, WIC.Shared.Settings.PrinterType.LaserJet, "Upcoming Appointments List", 1, WIC.Reporting.PaperOrientation.Landscape, False)
            Else
                'Send dataset to the reportmanager
                Windows.Reporting.ReportManager.SendReportToViewer(mDataSet, mParams, mRptFilePath, WIC.Shared.Settings.PrinterType.LaserJet, "Upcoming Appointments List", 1, WIC.Reporting.PaperOrientation.Landscape, False)
            End If
        Catch ex As Exception
            'do not handle the exception, allow the calling method to handle it
            Throw ex
        Finally
            mParam = Nothing
            userProfile = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Fetches the appointment resources for mAgencyId and binds them to cboResource with nothing
    ''' selected. When none are returned, the combo is left unbound.
    ''' </summary>
    Private Sub LoadStaffMember()
        Dim mAppointmentResources As New WIC.Calendar.AppointmentResources
        Try
            mAppointmentResources = WIC.ServiceAgents.Instance.CalendarServicesAgent.GetAppointmentResources(mAgencyId)

            If mAppointmentResources.Count > 0 Then
                With cboResource
                    ' A fresh BindingContext keeps the combo's position separate from other
                    ' controls bound on this form.
                    .BindingContext = New BindingContext
                    .DataSource = mAppointmentResources
                    .ValueMember = "AppointmentResourceId"
                    .DisplayMember = "Name"
                    .SelectedIndex = -1
                End With
            End If

        Catch ex As Exception
            'Do not handle exception, let the calling function handle this exception.
            Throw ex
        Finally
            mAppointmentResources = Nothing
        End Try
    End Sub

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' Runs Verify first; its FormVerificationException skips generation and lands in the Catch.
    ''' Only a successful generator run reaches the DialogResult assignment.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        'show wait cursor
        Cursor = Cursors.WaitCursor

        Try
            'if verification passes, go to the reports
            Verify()
            Select Case mReportType
                Case AppointmentReportTypeEnum.arKeptVsMissedReport
                    GenerateKeptVsMissedReport()
                Case AppointmentReportTypeEnum.arUpcomingAppointmentsReport
                    GenerateUpcomingApptsReport()
                Case AppointmentReportTypeEnum.arUpcomingHighRiskApptsReport
                    GenerateUpcomingHighRiskApptsReport()
                ' This case has no statements, so the dialog closes with OK without producing a
                ' report.
                Case AppointmentReportTypeEnum.arBreastfeedingWomenPendingPeerCounselor
            End Select

            'close the form
            DialogResult = DialogResult.OK

        Catch ex As Exception
            ' The dialog stays open, so the user can correct inputs and press OK again.
            MyBase.HandleException(ex, Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' On a form shown modally, Close leaves DialogResult as Cancel, which the caller can tell
        ' apart from OK.
        Close()
    End Sub

    Private Sub frmReportDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor

        ' The help file is expected in a help folder beside the application's base directory.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"

        Try
            mResourceManager = New WIC.Common.ResourceManager

            Me.Icon = mResourceManager.GetIcon(4042D)

            ' Runs before the layout switch, so AgencyName is already filled when a report later
            ' reads it as a parameter.
            GetAgencyName()

            ' Report types without a case here keep the full layout, the designer title and the
            ' default date rule.
            Select Case mReportType
                Case AppointmentReportTypeEnum.arKeptVsMissedReport
                    pnlResource.Visible = False
                    LoadClinics()
                    Me.Text = MissedAppointmentsTitle
                    ' The form shrinks by exactly the height of each panel it hides, so the
                    ' remaining controls stay in view without blank space.
                    Me.Height = Me.Height - pnlResource.Height
                    mDateValidationGreaterThanToday = False
                    ckGroupByResource.Visible = False
                    HelpProvider1.SetHelpKeyword(Me, "Clinic\Generate_Kept_vs_Missed_Appointments_Report_SCREEN.htm")

                Case AppointmentReportTypeEnum.arUpcomingAppointmentsReport
                    pnlReportDest.Visible = False
                    pnlResource.Visible = False
                    LoadClinics()
                    Me.Text = UpcomingAppointmentsTitle
                    Me.Height = Me.Height - (pnlReportDest.Height + pnlResource.Height)
                    ' Upcoming reports need dates of today or later, while the Kept vs. Missed
                    ' report above needs dates no later than today.
                    mDateValidationGreaterThanToday = True
                    ckGroupByResource.Visible = True
                    HelpProvider1.SetHelpKeyword(Me, "Clinic\Generate_Upcoming_Appointments_Report_SCREEN.htm")

                Case AppointmentReportTypeEnum.arUpcomingHighRiskApptsReport
                    pnlReportDest.Visible = False
                    LoadClinics()
                    ' Only the high-risk report fills the resource combo; Verify requires a choice
                    ' from it for that type.
                    LoadStaffMember()
                    Me.Text = UpcomingHighRiskApptsTitle
                    Me.Height = Me.Height - pnlReportDest.Height
                    mDateValidationGreaterThanToday = True
                    ckGroupByResource.Visible = False
                    HelpProvider1.SetHelpKeyword(Me, "Clinic\Generate_Upcoming_High_Risk_Appointments_Report_SCREEN.htm")
            End Select

            'show the dialog upon the main window center
            Me.StartPosition = FormStartPosition.CenterScreen

        Catch ex As Exception
            MyBase.HandleException(ex, Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Releases the cached lists. Any later call to GetSelectedClinics then returns an empty
    ''' string.
    ''' </summary>
    Private Sub frmReportDialog_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        mClinicListItems = Nothing
        mResourceManager = Nothing
    End Sub

    ''' <summary>
    ''' Pressing Enter runs the same check-and-generate path as clicking OK.
    ''' </summary>
    Private Sub frmReportDialog_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        'chech whether the enter key is pressed or not 
        If Asc(e.KeyChar) = CDbl(EnterKey) Then
            btnOK_Click(sender, e)
        End If
    End Sub

#End Region

End Class
End Namespace
