' Drives a clinic report dialog in which the user picks clinics, a month, a year, a report type
' and an output destination, and then produces one of two clinic reports. On load the form binds
' the month list, reads the staff member's name and loads the agency's clinics. It then defaults
' the month and year from the current month-end date in the process control info, and hides the
' report-type radios for three report kinds. Pressing OK runs Verify, which gathers every failed
' check and throws them together. If the checks pass, the chosen month, year and type are copied
' into fields, and ReportNameType selects the high-risk or breastfeeding summary generator. Each
' generator fetches list items from a service agent, builds named report parameters and sends the
' report to the printer, to an Excel file or to the viewer. The caller must set ReportNameType and
' ReportType before the form loads, because Load reads them.
Imports DRALENIA
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Windows.Common
Imports WIC.Common

Public Class frmReportDialogWithClinicReportType
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Printer name that IsPrinterSet does not count as a configured printer, even when the entry
    ''' is a regular printer.
    ''' </summary>
    Private Const NoPrinterValue As String = "[None]"

    ''' <summary>
    ''' Starts as the caller's value, which picks the radio checked on load; btnOK overwrites it
    ''' with the user's choice after verification.
    ''' </summary>
    Dim mReportType As ReportTypeEnum
    ''' <summary>
    ''' Chooses which frames Load hides and which generator btnOK calls; it has to be set before the
    ''' form is shown.
    ''' </summary>
    Dim mReportNameType As WIC.Participant.ClinicReportTypeEnum
    ''' <summary>
    ''' Month and year are captured only in btnOK after Verify passes, and the generators read them
    ''' through SelectedMonth and SelectedYear.
    ''' </summary>
    Dim mSelectedMonth As Integer
    Dim mSelectedYear As Integer
    ''' <summary>
    ''' Read once when the form is constructed, from the current staff member's location; it is used
    ''' to load the clinics and as the agency argument of both report queries.
    ''' </summary>
    Dim mAgencyId As String = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
    ''' <summary>
    ''' Filled by GetUserProfile during Load and passed to both reports as the staff or user
    ''' parameter.
    ''' </summary>
    Private mStaffMemberName As String

#Region "Property Procedures"

    Public Property ReportNameType() As WIC.Participant.ClinicReportTypeEnum
        Get
            Return mReportNameType
        End Get
        Set(ByVal Value As WIC.Participant.ClinicReportTypeEnum)
            mReportNameType = Value
        End Set
    End Property

    ''' <summary>
    ''' Comes straight from the clinic control; Verify treats an empty string as no clinic chosen,
    ''' and the generators pass the string unchanged to the services.
    ''' </summary>
    Public ReadOnly Property Clinics() As String
        Get
            Return ctlAvailableClinics.SelectedClinicIds
        End Get
    End Property

    Public ReadOnly Property LocationIds() As String
        Get
            Return ctlAvailableClinics.GetLocationIds
        End Get
    End Property

    Public Property ReportType() As ReportTypeEnum
        Get
            Return mReportType
        End Get
        Set(ByVal Value As ReportTypeEnum)
            mReportType = Value
        End Set
    End Property

    ''' <summary>
    ''' Kept in the destination control rather than in a field, so a value set before showing
    ''' becomes the control's initial choice, and Verify and the generators read that same control.
    ''' </summary>
    Public Property Destination() As WIC.Reporting.OutputDestination
        Get
            Return ctlReportDestination.OutputDestination
        End Get
        Set(ByVal Value As WIC.Reporting.OutputDestination)
            ctlReportDestination.OutputDestination = Value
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

#End Region

#Region " HelpProvider Properties "
    Public WriteOnly Property HelpProvider() As String
        Set(ByVal Value As String)
            ' Assigns the given keyword to this form on HelpProvider1.
            HelpProvider1.SetHelpKeyword(Me, Value)
        End Set
    End Property

    Public WriteOnly Property HelpNameSpace() As String
        Set(ByVal Value As String)
            ' The application's base directory is prefixed to the value, so pass a help file path
            ' relative to that directory.
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & Value
        End Set
    End Property
#End Region

#Region "Private Methods"


    ''' <summary>
    ''' The ExternalID of each month becomes SelectedValue, which Verify parses as the month number
    ''' and Load sets from the month-end date; for that default to match, an ExternalID must equal
    ''' the unpadded month number as text, for example "3" for March.
    ''' </summary>
    Private Sub LoadMonth()

        Dim lobjMonths As LocalCache.DictionaryListItems

        Try

            lobjMonths = LocalCache.Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.Month, False, False)
            ' Sorting by SortValue gives the display order of the months.
            lobjMonths.Sort("SortValue", SortDirection.Ascending)

            With cboMonth
                ' A new BindingContext gives this combo its own currency position, so its
                ' selection does not follow other controls bound to the same list.
                .BindingContext = New BindingContext
                .DataSource = lobjMonths
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                .SelectedIndex = -1 ' ensure that there is 'No selection'.

            End With

        Catch oEx As Exception
            ' A failure here goes up to Load, whose handler reports it and skips the rest of the
            ' setup, including clinics and the default month.
            Throw oEx
        Finally
            lobjMonths = Nothing
        End Try
    End Sub

    ''' <summary>
    '''     Check if the printer is setup or not.
    ''' </summary>
    Private Function IsPrinterSet() As Boolean
        ' Returns True at the first regular-printer entry in the current user's default settings
        ' whose name differs from NoPrinterValue; with no such entry, including an empty list, it
        ' returns False and Verify adds the printer rule.
        Dim authenticationManager As New WIC.Shared.Security.AuthenticationManager
        Dim printerSetting As WIC.Shared.Settings.PrinterSetting
        Dim settingManager As New WIC.Shared.Settings.SettingsManager
        Dim settings As WIC.Shared.Settings.UserSettings

        Try
            Dim printerIsSet As Boolean = False
            ' Settings are fetched on every call for the current user id, so each OK press sees
            ' the settings as they are at that moment.
            settings = settingManager.GetSettings(authenticationManager.CurrentUser.UserId)

            Dim printerSettings As WIC.Shared.Settings.PrinterSettings = settings.DefaultSettings.PrinterSettings
            For Each printerSetting In printerSettings
                If printerSetting.PrinterType = WIC.Shared.Settings.PrinterType.RegularPrinter And printerSetting.PrinterName <> NoPrinterValue Then
                    printerIsSet = True
                    Exit For
                End If
            Next
            Return printerIsSet
        Catch ex As Exception
            Throw ex
        Finally
            settings = Nothing
            authenticationManager = Nothing
            settingManager = Nothing
            authenticationManager = Nothing
        End Try

    End Function

    Private Sub GetUserProfile()
        ' Gets the current user's profile through the system services agent and keeps only
        ' FullName; a failure goes up to Load's handler.
        Dim authenticationManager As New WIC.Shared.Security.AuthenticationManager
        Dim objUserprofile As New Security.UserProfile
        Try

            objUserprofile = ServiceAgents.Instance.SystemServicesAgent().GetUserProfile(authenticationManager.CurrentUser.UserId)
            mStaffMemberName = objUserprofile.FullName
        Catch ex As Exception
            Throw ex
        Finally
            objUserprofile = Nothing
        End Try
    End Sub


    Private Sub Verify()
        ' Runs every check instead of stopping at the first, adding one rule per failure, then
        ' throws a single FormVerificationException from Finally when any rule exists; btnOK
        ' depends on that throw to skip generation and keep the dialog open.
        Dim rules As New BPDS.Rules
        Dim resourceManager As New WIC.Common.ResourceManager
        Dim blnErrors As Boolean = False
        Dim processControlInfo As New Utilities.ProcessControl

        Dim lvntReportDate As Date
        Dim lstrMonth As String
        Dim lstrYear As String
        Dim lintMaskErrCode As Integer
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        Try
            ' reset the halo
            ClearHalo()
            ' remove any previous rules
            rules.Clear()

            ' The month-end date is fetched from the system services on each verification and is
            ' the upper bound for the chosen month.
            translator.fromXML(ServiceAgents.ServiceInstance.SystemServices().GetProcessControlInfo, processControlInfo)

            lstrMonth = CStr(cboMonth.SelectedValue)
            lstrYear = nudYear.Value.ToString()

            ' The report date is the first day of the chosen month. It must be built before the
            ' checks below, because the month-end comparison uses it. It is built only when a
            ' month is selected; otherwise the missing-month check below reports it.
            If cboMonth.SelectedIndex <> -1 Then
                lvntReportDate = New Date(Int32.Parse(lstrYear), Int32.Parse(lstrMonth), 1, 0, 0, 0)
            End If

            If Clinics = String.Empty Then

                ' The message is a template looked up by id, with its {Control Label} placeholder
                ' replaced by the label of the offending control; the control's Tag goes in as the
                ' fourth argument.
                rules.Add(BPDS.Rule.LevelTypeEnum.Field, resourceManager.GetString(10122).Replace("{Control Label}", ctlAvailableClinics.grpServiceSite.Text), "", CStr(ctlAvailableClinics.Tag))
            End If

            If cboMonth.SelectedIndex = -1 Then

                rules.Add(BPDS.Rule.LevelTypeEnum.Field, resourceManager.GetString(10122).Replace("{Control Label}", lblMonth.Text), "", CStr(cboMonth.Tag))

            End If

            ' The month-end comparison runs only when the year text is present. Example: if the
            ' current month ends on the 31st of March and April is chosen, the report date is the
            ' 1st of April, which is later, so the rule is added, while March gives the 1st of
            ' March and passes. With no month selected the report date keeps the default Date
            ' value, which is never later, so only the missing-month rule appears.
            If nudYear.Text.Trim.Equals(String.Empty) Then
                rules.Add(BPDS.Rule.LevelTypeEnum.Field, resourceManager.GetString(10122).Replace("{Control Label}", lblYear.Text), "", CStr(nudYear.Tag))

            ElseIf lvntReportDate > processControlInfo.CurrentMonthEndDate Then

                lintMaskErrCode = 5123
                rules.Add(BPDS.Rule.LevelTypeEnum.Field, resourceManager.GetString(lintMaskErrCode), "", CStr(GroupBox1.Tag))
            End If

            ' The printer check applies only when Printer is the chosen destination; file and
            ' viewer output need no configured printer.
            If ctlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.Printer Then
                If IsPrinterSet() = False Then
                    rules.Add(BPDS.Rule.LevelTypeEnum.Field, resourceManager.GetString(10470), "", CStr(ctlReportDestination.Tag))
                End If
            End If

        Catch ex As Exception
            ' Any exception raised during the checks, such as a parse or service failure, is
            ' turned into a rule with its message, so it reaches the user through the same
            ' verification exception.
            rules.Add(BPDS.Rule.LevelTypeEnum.Field, ex.Message, "", "")

        Finally
            If rules.Count > 0 Then
                Throw New BPDS.FormVerificationException(rules)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Fetches high-risk participants for the agency, the selected clinics, the month and the year
    ''' at clinic level, builds five named parameters and hands a
    ''' ParticipantHighRiskReportDefinition to the ReportManager for the chosen destination.
    ''' Exceptions are reported here and not rethrown, so btnOK still closes the dialog with OK.
    ''' </summary>
    Private Sub GenerateParticipantHighRiskReport()
        Dim listItems As WIC.Participant.ParticipantHighRiskListItems = New WIC.Participant.ParticipantHighRiskListItems
        Dim listItem As WIC.Reporting.ReportParameter = New WIC.Reporting.ReportParameter
        Dim reportParameters As WIC.Reporting.ReportParameter()
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        Try
            If Not listItems Is Nothing Then
                listItems = ServiceAgents.Instance.ParticipantServicesAgent.GetHighRiskParticipants( _
                                                                        mAgencyId, _
                                                                        Clinics.ToString(), _
                                                                        SelectedMonth, _
                                                                        SelectedYear, _
                                                                        WIC.Common.StateOfficeReportEnum.Clinic)

                ' Array.CreateInstance with the ReportParameter type gives a five-slot
                ' ReportParameter array, and each slot is filled by index below.
                reportParameters = Array.CreateInstance(listItem.GetType(), 5)

                reportParameters(0) = New WIC.Reporting.ReportParameter
                reportParameters(0).Name = "RPTHEADING"
                reportParameters(0).Value = LocalCache.BusinessRules.GetReportHeading()

                reportParameters(1) = New WIC.Reporting.ReportParameter
                reportParameters(1).Name = "RPTName"
                reportParameters(1).Value = "Participant High Risk Report"

                reportParameters(2) = New WIC.Reporting.ReportParameter
                reportParameters(2).Name = "MonthYear"
                ' Uses the month combo's display text, a space and the year, so the heading shows
                ' the month description rather than its number.
                reportParameters(2).Value = cboMonth.Text.ToString() & " " & Int32.Parse(SelectedYear).ToString

                reportParameters(3) = New WIC.Reporting.ReportParameter
                reportParameters(3).Name = "parUser"
                reportParameters(3).Value = mStaffMemberName

                reportParameters(4) = New WIC.Reporting.ReportParameter
                reportParameters(4).Name = "rBy"
                reportParameters(4).Value = WIC.Common.StateOfficeReportEnum.Clinic.ToString()

                ' Printer and viewer output use one copy in landscape, the printer call is simplex
                ' and file output is Excel; any other destination value produces no output.
                If ctlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.Printer Then

                    WIC.Windows.Reporting.ReportManager.SendReportToPrinter( _
                        New ParticipantHighRiskReportDefinition(listItems, reportParameters), _
                        WIC.Shared.Settings.PrinterType.RegularPrinter, _
                        1, _
                        WIC.Reporting.PaperOrientation.Landscape, _
                        WIC.Reporting.DuplexSetting.Simplex)

                ElseIf ctlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.File Then

                    WIC.Windows.Reporting.ReportManager.SendReportToFile( _
                    New ParticipantHighRiskReportDefinition(listItems, reportParameters), _
                        WIC.Reporting.OutputFileFormat.Excel, _
                        Nothing)

                ElseIf ctlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.ViewScreen Then

                    WIC.Windows.Reporting.ReportManager.SendReportToViewer( _
                    New ParticipantHighRiskReportDefinition(listItems, reportParameters), _
                    WIC.Shared.Settings.PrinterType.RegularPrinter, _
                        1, _
                        WIC.Reporting.PaperOrientation.Landscape, _
                        False)
                End If

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            listItem = Nothing
            If Not listItems Is Nothing Then
                listItems = Nothing
            End If
            translator = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the high-risk report, but it fetches breastfeeding summary items, builds six
    ''' parameters and lays the report out in portrait.
    ''' </summary>
    Private Sub GenerateBFSummaryReport()
        Dim listItems As WIC.Breastfeeding.BFSummaryListItems = New WIC.Breastfeeding.BFSummaryListItems
        Dim listItem As WIC.Reporting.ReportParameter = New WIC.Reporting.ReportParameter
        Dim reportParameters As WIC.Reporting.ReportParameter()
        Dim agencyId As String

        Dim stateOfficeReportReportBy As WIC.Common.StateOfficeReportEnum

        stateOfficeReportReportBy = WIC.Common.StateOfficeReportEnum.Clinic

        Try
            If Not listItems Is Nothing Then
                agencyId = mAgencyId
                listItems = ServiceAgents.Instance.BreastfeedingServicesAgent.GetBFSummaryReportItems(agencyId, _
                                                                                                       Clinics.ToString(), _
                                                                                                       SelectedMonth, _
                                                                                                       SelectedYear, stateOfficeReportReportBy)
                reportParameters = Array.CreateInstance(listItem.GetType(), 6)

                reportParameters(0) = New WIC.Reporting.ReportParameter
                reportParameters(0).Name = "parReportHeading"
                reportParameters(0).Value = LocalCache.BusinessRules.GetReportHeading()

                reportParameters(1) = New WIC.Reporting.ReportParameter
                reportParameters(1).Name = "parReportName"
                reportParameters(1).Value = "Breastfeeding Summary Report"

                reportParameters(2) = New WIC.Reporting.ReportParameter
                reportParameters(2).Name = "MonthYear"
                Dim rptTitleMonth As String
                ' Pads the month to two digits, so month 3 becomes "03" and month 11 stays "11";
                ' the value is that month, a slash and the year.
                If SelectedMonth <= 9 Then
                    rptTitleMonth = "0" + SelectedMonth.ToString()
                Else
                    rptTitleMonth = SelectedMonth.ToString()
                End If
                reportParameters(2).Value = rptTitleMonth.ToString() & "/" & SelectedYear.ToString

                reportParameters(3) = New WIC.Reporting.ReportParameter
                reportParameters(3).Name = "parStaffMember"
                reportParameters(3).Value = mStaffMemberName

                reportParameters(4) = New WIC.Reporting.ReportParameter
                reportParameters(4).Name = "parInvokedFrom"
                ' A fixed literal, the same on every run of this dialog.
                reportParameters(4).Value = "CAS"

                reportParameters(5) = New WIC.Reporting.ReportParameter
                reportParameters(5).Name = "rby"

                ' The report-by value is set to Clinic just above, so "rby" is always "Clinic"
                ' here.
                If stateOfficeReportReportBy = WIC.Common.StateOfficeReportEnum.Clinic Then
                    reportParameters(5).Value = "Clinic"
                End If

                If ctlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.Printer Then

                    WIC.Windows.Reporting.ReportManager.SendReportToPrinter( _
                        New BFSummaryReportDefinition(listItems, reportParameters), _
                        WIC.Shared.Settings.PrinterType.RegularPrinter, _
                        1, _
                        WIC.Reporting.PaperOrientation.Portrait, _
                        WIC.Reporting.DuplexSetting.Simplex)

                ElseIf ctlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.File Then

                    WIC.Windows.Reporting.ReportManager.SendReportToFile( _
                    New BFSummaryReportDefinition(listItems, reportParameters), _
                        WIC.Reporting.OutputFileFormat.Excel, _
                        Nothing)

                ElseIf ctlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.ViewScreen Then

                    WIC.Windows.Reporting.ReportManager.SendReportToViewer( _
                        New BFSummaryReportDefinition(listItems, reportParameters), _
                        WIC.Shared.Settings.PrinterType.RegularPrinter, _
                        1, _
                        WIC.Reporting.PaperOrientation.Portrait, _
                        False)

                End If

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            listItem = Nothing
            If Not listItems Is Nothing Then
                listItems = Nothing
            End If
        End Try
    End Sub


#End Region

#Region "Event Handlers"
    Private Sub frmReportDialogWithClinicReportType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The order matters: the month list must be bound before SelectedValue is set, and the
        ' clinics are loaded for the agency before the user can choose them.
        Me.Cursor = Cursors.WaitCursor
        Dim resourceManager As New WIC.Common.ResourceManager
        Dim processControlInfo As New Utilities.ProcessControl
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Try
            Me.Icon = resourceManager.GetIcon(4042)

            LoadMonth()

            GetUserProfile()

            ctlAvailableClinics.LoadLocalClinics(mAgencyId)

            translator.fromXML(ServiceAgents.ServiceInstance.SystemServices().GetProcessControlInfo, processControlInfo)

            ' Selects the month of the current month-end date by its number as text; for example,
            ' a month end in March selects the item whose ExternalID is "3".
            cboMonth.SelectedValue = processControlInfo.CurrentMonthEndDate.Month.ToString()
            nudYear.Value = processControlInfo.CurrentMonthEndDate.Year

            'Hide Report Type frame for ParticipantEligibilityVerificationStatusReport
            If ReportNameType = WIC.Participant.ClinicReportTypeEnum.ParticipantEligibilityVerificationStatusReport Then
                grpReportType.Visible = False
                'Hide Report Type frame for ParticipantHighRiskReport
            ElseIf ReportNameType = WIC.Participant.ClinicReportTypeEnum.ParticipantHighRisk Then
                grpReportType.Visible = False
                ' If bf summary report hide the report type.
            ElseIf ReportNameType = WIC.Participant.ClinicReportTypeEnum.ClinicBFSummaryReport Then
                grpReportType.Visible = False
            Else
                Select Case mReportType
                    Case ReportTypeEnum.Both
                        radBoth.Checked = True

                    Case ReportTypeEnum.Summary
                        radSummary.Checked = True

                    ' Details and any value other than Both or Summary both check the Detail
                    ' radio.
                    Case Else
                        radDetail.Checked = True

                End Select

            End If

        Catch ex As Exception
            ' Any failure in the setup above is reported, and the steps after it are skipped.
            HandleException(ex, Me.Text)

        Finally
            processControlInfo = Nothing
            translator = Nothing
            ' Set in Finally, so the wait cursor is cleared even when the setup fails.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' If Verify throws, control jumps to the handler, so nothing is captured, no report is
            ' produced and DialogResult stays unset, which keeps the dialog open for correction.
            Verify()
            ' SelectedValue is the month's ExternalID, for example "3", which converts to 3.
            mSelectedMonth = CInt(cboMonth.SelectedValue)
            mSelectedYear = Convert.ToInt32(nudYear.Value)

            ' If neither Detail nor Summary is checked, the type is recorded as Both.
            If radDetail.Checked Then
                mReportType = ReportTypeEnum.Details
            ElseIf radSummary.Checked Then
                mReportType = ReportTypeEnum.Summary
            Else
                mReportType = ReportTypeEnum.Both
            End If

            ' Only these two report kinds are generated here; for any other ReportNameType the
            ' dialog closes with OK, and the captured properties are its only result.
            If ReportNameType = WIC.Participant.ClinicReportTypeEnum.ParticipantHighRisk Then
                GenerateParticipantHighRiskReport()
            ElseIf ReportNameType = WIC.Participant.ClinicReportTypeEnum.ClinicBFSummaryReport Then
                GenerateBFSummaryReport()
            End If

            ' Errors inside the generators are handled there, so this line still runs and the
            ' dialog closes with OK.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel leaves the month, year and report type as they were before the dialog opened.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub nudYear_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudYear.KeyPress
        ' Every key press in the year box goes through the shared year check with its event args.
        Common.WindowsFormUtilities.ValidateNumericUpDownYear(nudYear, e)
    End Sub

#End Region


End Class
