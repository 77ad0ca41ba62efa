' Dialog that collects an agency, one or more of its service sites, a month and year, an output
' destination and, for most report kinds, a summary or detail choice, then hands them back through
' properties. On load it binds the month list and the non-hidden agencies, then selects the staff
' member's own agency, which loads that agency's sites through the agency combo's change handler.
' It also defaults month and year to the month-end date read from the process control record. OK
' runs Verify, which throws a FormVerificationException listing every failed rule; only when
' nothing fails are the selections copied into the fields and DialogResult set to OK. Callers set
' ReportType, ReportNameType and the check flags before showing the form and read SelectedMonth,
' SelectedYear, ClinicID and ReportType after it closes.
Option Strict On
Option Explicit On
Imports WIC.Windows.Common
Imports WIC.Reporting

Public Class frmReportDialogWithAgencyClinicReportTypeMonthYear
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Read in Load to preselect a radio button, where any value other than Summary preselects
    ''' Detail; overwritten in OK from whichever radio is checked.
    ''' </summary>
    Private mReportType As ReportTypeEnum
    ''' <summary>
    ''' Only NumberOfAttendedRemainingRowsPerMonth changes behaviour here: it hides the report-type
    ''' group on load.
    ''' </summary>
    Private mReportNameType As WIC.Participant.ClinicReportTypeEnum
    Private mSelectedMonth As Integer
    Private mSelectedYear As Integer
    ''' <summary>
    ''' After OK, holds the selected service site IDs joined with commas, e.g. "12,34".
    ''' </summary>
    Private mClinicID As String
    ''' <summary>
    ''' Set on load to the signed-in staff member's agency, then follows the agency combo's selected
    ''' value.
    ''' </summary>
    Private mAgencyID As String
    ''' <summary>
    ''' Filled with the current user's full name by GetUserProfile during load.
    ''' </summary>
    Private mStaffMemberName As String

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' When True, Verify skips the check that the user has a report printer configured.
    ''' </summary>
    Public Property NoDefaultPrinterCheck() As Boolean
        Get
            Return mNoDefaultPrinterCheck
        End Get
        Set(ByVal Value As Boolean)
            mNoDefaultPrinterCheck = Value
        End Set
    End Property

    Public Property ReportNameType() As WIC.Participant.ClinicReportTypeEnum
        Get
            Return Me.mReportNameType
        End Get
        Set(ByVal Value As WIC.Participant.ClinicReportTypeEnum)
            Me.mReportNameType = Value
        End Set
    End Property
    Public Property ReportType() As ReportTypeEnum
        Get
            Return Me.mReportType
        End Get
        Set(ByVal Value As ReportTypeEnum)
            Me.mReportType = Value
        End Set
    End Property

    ''************************************************************************************
    ''Description: Property to set the report destination (printer, preview, file ..etc)
    ''************************************************************************************
    Public Property Destination() As OutputDestination
        Get
            Return CtlReportDestination1.OutputDestination
        End Get
        Set(ByVal Value As OutputDestination)
            CtlReportDestination1.OutputDestination = Value
        End Set
    End Property

    Public Property SelectedMonth() As Integer
        Get
            Return mSelectedMonth
        End Get
        Set(ByVal Value As Integer)
            mSelectedMonth = Value
        End Set
    End Property
    Public Property SelectedYear() As Integer
        Get
            Return mSelectedYear
        End Get
        Set(ByVal Value As Integer)
            mSelectedYear = Value
        End Set
    End Property

    ''' <summary>
    ''' Load replaces this with the process control month-end date, so a value set before the form
    ''' is shown is overwritten.
    ''' </summary>
    Public Property ProcssControlCurrentDate() As Date
        Get
            Return mProcssControlCurrentDate
        End Get
        Set(ByVal Value As Date)
            mProcssControlCurrentDate = Value
        End Set
    End Property

    Public Property AgencyID() As String
        Get
            Return mAgencyID
        End Get
        Set(ByVal Value As String)
            mAgencyID = Value
        End Set
    End Property
    Public Property ClinicID() As String
        Get
            Return mClinicID
        End Get
        Set(ByVal Value As String)
            mClinicID = Value
        End Set
    End Property
    ''' <summary>
    ''' When True, Verify drops the year-not-after-today check and instead tests the selected month
    ''' against ProcssControlCurrentDate.
    ''' </summary>
    Public Property LessThanOrEqualPCCurrentYear() As Boolean
        Get
            Return mLessThanOrEqualPCCurrentYear
        End Get
        Set(ByVal Value As Boolean)
            mLessThanOrEqualPCCurrentYear = Value
        End Set
    End Property

#End Region
    Private mLessThanOrEqualPCCurrentYear As Boolean = False
    Private mProcssControlCurrentDate As Date
    Private mNoDefaultPrinterCheck As Boolean
    ''' <summary>
    ''' Printer name that marks a printer slot as unassigned; IsPrinterSet ignores entries with this
    ''' name.
    ''' </summary>
    Private Const NoPrinterValue As String = "[None]"

    ''' <summary>
    ''' Returns True at the first ReportPrinter entry in the current user's default printer settings
    ''' whose name is not "[None]"; with no such entry, including an empty settings list, it returns
    ''' False.
    ''' </summary>
    Private Function IsPrinterSet() As Boolean
        Dim AuthMngr As New WIC.Shared.Security.AuthenticationManager
        Dim s As New WIC.Shared.Settings.SettingsManager
        Dim cUserSettings As WIC.Shared.Settings.UserSettings
        Try
            Dim retVal As Boolean = False

            cUserSettings = s.GetSettings(AuthMngr.CurrentUser.UserId)
            Dim printerSettings As WIC.Shared.Settings.PrinterSettings = cUserSettings.DefaultSettings.PrinterSettings

            Dim setting As WIC.Shared.Settings.PrinterSetting
            For Each setting In printerSettings
                If setting.PrinterType = WIC.Shared.Settings.PrinterType.ReportPrinter And setting.PrinterName <> NoPrinterValue Then
                    retVal = True
                    Exit For
                End If
            Next

            Return retVal

        Catch ex As Exception
            Throw ex
        Finally
            cUserSettings = Nothing
            AuthMngr = Nothing
            s = Nothing
            AuthMngr = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Fetches the signed-in user's profile from the system services agent and keeps its full name;
    ''' failures propagate to Load, which reports them.
    ''' </summary>
    Private Sub GetUserProfile()
        Dim AuthMngr As New WIC.Shared.Security.AuthenticationManager
        Dim oUserprofile As New WIC.Security.UserProfile
        Try
            oUserprofile = WIC.ServiceAgents.Instance.SystemServicesAgent().GetUserProfile(AuthMngr.CurrentUser.UserId)
            Me.mStaffMemberName = oUserprofile.FullName
        Catch ex As Exception
            Throw ex
        Finally
            oUserprofile = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Gathers every failed rule instead of stopping at the first, so the user sees all problems at
    ''' once; each rule carries the message and, where given, the offending control's Tag. The
    ''' Finally block throws FormVerificationException whenever any rule was added, which is how
    ''' btnOk_Click learns the input is invalid. An exception raised during the checks becomes one
    ''' more rule rather than escaping on its own.
    ''' </summary>
    Private Sub Verify()
        Dim oResources As New WIC.Common.ResourceManager
        Dim oValidationTypeList As New DRALENIA.BPDS.Rules
        Dim err As Boolean
        Try
            ClearHalo()
            oValidationTypeList.Clear()
            If cboAgencies.SelectedIndex = -1 Then
                oValidationTypeList.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Info, oResources.GetString(10041D).Replace("{Control Label}", CStr(cboAgencies.Tag)), "", CStr(cboAgencies.Tag))
            End If
            If lstServiceSites.SelectedItems.Count = 0 Then
                oValidationTypeList.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Info, oResources.GetString(10041D).Replace("{Control Label}", CStr(lstServiceSites.Tag)), "", CStr(lstServiceSites.Tag))
            End If
            If cboMonth.SelectedIndex = -1 Then
                oValidationTypeList.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Info, oResources.GetString(10122D).Replace("{Control Label}", Trim(lblMonth.Text)), "", "")
            End If
            ' An empty year box fails as a required field; the year is compared with today's year
            ' only when the process-control check is off.
            If nudYear.Text.Trim.Equals(String.Empty) = True Then
                oValidationTypeList.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Info, oResources.GetString(10122D).Replace("{Control Label}", Trim(lblYear.Text)), "", "")
            ElseIf Convert.ToInt32(nudYear.Value) > Today.Year And Me.mLessThanOrEqualPCCurrentYear = False Then
                oValidationTypeList.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Info, oResources.GetString(10469D), "", CStr(Me.nudYear.Tag))
                err = True
            End If
            ' The selected month's first day is passed to GetLastDayofMonth and the result must
            ' not be later than ProcssControlCurrentDate. The shared resource message is reused
            ' with its year sentence replaced by month/year wording.
            If Me.mLessThanOrEqualPCCurrentYear = True AndAlso nudYear.Text.Trim <> "" AndAlso _
                WindowsFormUtilities.GetLastDayofMonth(New Date(CInt(nudYear.Value), CInt(cboMonth.SelectedValue.ToString.Trim), 1)) > Me.ProcssControlCurrentDate Then
                oValidationTypeList.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Info, oResources.GetString(10469D).Replace("The Year must be less than or equal to the current year", "The Month/Year selected must be less than or equal to" & ControlChars.CrLf & "the current month/year value used by the month-end process"), "", "Year")
            End If
            ' A missing report printer only counts as an error when the destination is Printer.
            If Me.NoDefaultPrinterCheck = False Then
                If Me.CtlReportDestination1.OutputDestination = OutputDestination.Printer And IsPrinterSet() = False Then
                    oValidationTypeList.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Info, oResources.GetString(10470D), "", CStr(Me.CtlReportDestination1.Tag))
                End If
            End If

        Catch ex As Exception
            oValidationTypeList.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Info, ex.Message, "", "")
        Finally
            If oValidationTypeList.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(oValidationTypeList)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Binds months sorted by SortValue, showing Description and returning ExternalID. btnOk_Click
    ''' converts that ExternalID with CInt, and Load selects by the month number as text, e.g. "3",
    ''' so the default only matches when ExternalIDs are unpadded month numbers.
    ''' </summary>
    Private Sub LoadMonth()
        Dim lstMonth As WIC.LocalCache.DictionaryListItems
        Try
            lstMonth = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.Months, False, False)
            lstMonth.Sort("SortValue", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            With cboMonth
                ' A fresh BindingContext keeps this list's current position separate from other
                ' controls bound on the form.
                .BindingContext = New BindingContext
                .DataSource = lstMonth
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                ' No month is preselected here; Load sets the default afterwards.
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            Throw ex
        Finally
            lstMonth = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Builds the IDs of all selected sites as one comma-separated string: sites 12 and 34 first
    ''' give "12,34," and the trailing comma is cut to give "12,34". With nothing selected it
    ''' returns an empty string.
    ''' </summary>
    Private Function GetSelectedClinics() As String
        Dim selectedClinics As String = String.Empty
        Dim oSite As WIC.Utilities.ServiceSite
        Try

            For Each oSite In Me.lstServiceSites.SelectedItems
                selectedClinics += oSite.ServiceSiteId & ","
            Next
            If selectedClinics <> String.Empty Then
                selectedClinics = selectedClinics.Substring(0, selectedClinics.Length - 1)
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return selectedClinics
    End Function

    ''' <summary>
    ''' Loads the given agency's service sites from the local reference cache and binds them with
    ''' none selected, so Verify's at-least-one-site rule makes the user pick.
    ''' </summary>
    Private Sub LoadClinicForSelectedAgency(ByVal agencyId As String)
        Dim localData As New WIC.LocalCache.LocalReferenceData
        Dim oSites As New WIC.Utilities.ServiceSites
        Dim filters As New DRALENIA.BPDS.DataAccess.Filters
        Try
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, agencyId), DRALENIA.BPDS.DataAccess.ComparerType.And_)
            localData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.X_SERVICE_SITES, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings(), oSites, filters, False)
            ' When the agency has no sites, the list is emptied.
            If oSites.Count > 0 Then
                With Me.lstServiceSites
                    .BindingContext = New BindingContext
                    .DisplayMember = "ServiceSiteNameWithId"
                    .ValueMember = "ServiceSiteId"
                    .DataSource = oSites
                    .SelectedIndex = -1
                End With
            Else
                Me.lstServiceSites.DataSource = Nothing
            End If
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            localData = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Binds only agencies whose HIDDENAGENCY flag is "N". The change handler is detached while
    ''' binding, so the DataSource and SelectedIndex changes do not load sites for a passing
    ''' selection.
    ''' </summary>
    Private Sub LoadAvailableAgencies()
        Dim oLocalData As New WIC.LocalCache.LocalReferenceData
        Dim oAgencies As New WIC.Utilities.Agencies
        Dim filters As DRALENIA.BPDS.DataAccess.Filters
        Try
            RemoveHandler cboAgencies.SelectedIndexChanged, AddressOf cboAgencies_SelectedIndexChanged
            filters = New DRALENIA.BPDS.DataAccess.Filters
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("HIDDENAGENCY", DRALENIA.BPDS.DataAccess.OperatorType.Equal, "N"), DRALENIA.BPDS.DataAccess.ComparerType.And_)
            oLocalData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.X_AGENCIES, WIC.Utilities.Mapping.AgencyMapping.GetMappings(), oAgencies, filters, False)
            If oAgencies.Count > 0 Then
                With Me.cboAgencies
                    .BindingContext = New BindingContext
                    .DisplayMember = "Name"
                    .ValueMember = "AgencyId"
                    .DataSource = oAgencies
                    .SelectedIndex = -1
                End With
            End If
            AddHandler cboAgencies.SelectedIndexChanged, AddressOf cboAgencies_SelectedIndexChanged
            ' The handler is reattached first so that selecting the stored agency here fires it
            ' and loads that agency's sites.
            Me.cboAgencies.SelectedValue = Me.mAgencyID
        Catch ex As Exception
            Throw ex
        Finally
            oLocalData = Nothing
            oAgencies = Nothing
        End Try
    End Sub

#Region " Event Handler "

    ''' <summary>
    ''' Setting DialogResult closes the modal dialog without reading any selection, so the
    ''' properties keep their earlier values.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Any failure is shown through HandleException and leaves the form open with whatever had
    ''' loaded; the cursor is restored in Finally either way.
    ''' </summary>
    Private Sub frmReportDialogWithAgencyClinicReportTypeMonthYear_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim oResources As New WIC.Common.ResourceManager
        Dim processcontrol As New WIC.Utilities.ProcessControl
        Dim translate As New DRALENIA.BPDS.DataAccess.Translator

        Try

            Me.Icon = oResources.GetIcon(4042D)
            mAgencyID = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
            LoadMonth()
            LoadAvailableAgencies()
            GetUserProfile()
            ' Fills processcontrol from the process control record's XML; its CurrentMonthEndDate
            ' supplies the default month, the default year and the limit Verify uses.
            translate.fromXML(WIC.ServiceAgents.ServiceInstance.SystemServices().GetProcessControlInfo, CType(processcontrol, DRALENIA.BPDS.BusinessObject))
            cboMonth.SelectedValue = processcontrol.CurrentMonthEndDate.Month.ToString
            nudYear.Value = processcontrol.CurrentMonthEndDate.Year
            mProcssControlCurrentDate = processcontrol.CurrentMonthEndDate
            ' No summary/detail choice applies to this report kind, so the group is hidden and the
            ' radio buttons are left unchanged; btnOk_Click still reads whichever one is checked.
            If ReportNameType = WIC.Participant.ClinicReportTypeEnum.NumberOfAttendedRemainingRowsPerMonth Then
                Me.grpReportType.Visible = False
                Exit Sub
            End If
            Select Case mReportType
                Case ReportTypeEnum.Summary
                    radSummary.Checked = True
                Case Else
                    radDetail.Checked = True
            End Select
        Catch ex As Exception
            HandleException(ex, Me.Text)
            Exit Sub
        Finally
            processcontrol = Nothing
            translate = Nothing
            Me.Cursor = System.Windows.Forms.Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Verify throws when any rule fails, so the assignments below and DialogResult OK only happen
    ''' for valid input; otherwise HandleException shows the problems and the dialog stays open. If
    ''' neither radio is checked, mReportType keeps its earlier value.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            Verify()
            mSelectedMonth = CInt(cboMonth.SelectedValue)
            mSelectedYear = Convert.ToInt32(nudYear.Value)
            mClinicID = GetSelectedClinics.ToString
            If radDetail.Checked = True Then
                mReportType = ReportTypeEnum.Detail
            ElseIf radSummary.Checked = True Then
                mReportType = ReportTypeEnum.Summary
            End If
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
            Exit Sub
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Each key press is passed with its event args to the shared year validator for the up-down
    ''' control.
    ''' </summary>
    Private Sub nudYear_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudYear.KeyPress
        WindowsFormUtilities.ValidateNumericUpDownYear(nudYear, e)
    End Sub

    ''' <summary>
    ''' Runs on every agency change, including the programmatic selection at the end of
    ''' LoadAvailableAgencies, and replaces the site list with the new agency's sites; exceptions
    ''' are rethrown to the caller.
    ''' </summary>
    Private Sub cboAgencies_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAgencies.SelectedIndexChanged
        Try
            mAgencyID = CStr(cboAgencies.SelectedValue)
            LoadClinicForSelectedAgency(CStr(cboAgencies.SelectedValue))
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

End Class
