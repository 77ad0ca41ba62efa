' Fetches missed or queued clinic appointments for a date range, or uses a preset list for a
' single missed appointment, and can print participant mailing labels first. It then prints
' English and Spanish notice letters or postcards and flags the appointments as having had notices
' produced. The OK handler validates the inputs with Verify, loads the appointments into the
' shared appointment list and passes that same list to one of two generator routines. Each routine
' fills in clinic and member address data on every item in place before printing. The caller must
' set the report type before the form loads, because Load and Initialize choose the title, help
' topic and date panel from it, and both the OK and Refresh handlers branch on it. Refresh runs
' the same validation and fetch but only shows the count.
Imports DRALENIA.BPDS.DataAccess
Imports System
Imports System.ComponentModel

Namespace WIC.Windows.Calendar
Public Class frmGenerateAppointmentNotice
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Window titles chosen by Initialize from the report type; the missed title is shared by the
    ''' range and single missed modes.
    ''' </summary>
    Private Const NoticeTitle As String = "Generate Appointment Notice"
    Private Const QueuedApptTitle As String = "Generate Queued Appointment Notices"
    Private Const MissedApptTitle As String = "Generate Missed Appointment Notices"
    ''' <summary>
    ''' Compared against the character code from Asc in the KeyPress handler, so an Enter press
    ''' (code 13) runs the OK logic.
    ''' </summary>
    Private Const EnterKey As String = "13"
    Private Const PostcardReportParameterCount As Integer = 2
    Private Const LetterReportParameterCount As Integer = 7
    ''' <summary>
    ''' Preferred-language codes matched against each appointment's LanguagePreferred when splitting
    ''' the list into the Spanish and English print batches.
    ''' </summary>
    Private Const Spanish As String = "A"
    Private Const English As String = "3"
    ''' <summary>
    ''' Appointment type text that, compared trimmed and case-insensitively, forces the
    ''' group-nutrition description even when no group topic is set.
    ''' </summary>
    Private Const AptType As String = "Group Nutrition"
    ''' <summary>
    ''' Working list shared by every fetch and generate routine: the Get routines replace it, and
    ''' the generators sort it and overwrite display fields on its items in place.
    ''' </summary>
    Private mAppointmentListItems As WIC.Calendar.AppointmentListItems
    Private mMemberAddressInfoListItem As WIC.Participant.MemberAddressInfoListItem
    ''' <summary>
    ''' Drives the whole form: title, help topic, date panel visibility, which validation rules run,
    ''' which fetch and print path OK takes, and which marking call follows printing.
    ''' </summary>
    Private mAppointmentNoticeReportType As AppointmentNoticeReportTypeEnum
    ''' <summary>
    ''' Service site id used as a filter in the first service-site lookup of GenerateNoticeReport.
    ''' </summary>
    Private mAppointmentReScheduleToClinic As String
    ''' <summary>
    ''' In fmReschedule mode Initialize enables the notice-type group and selects Reschedule; the
    ''' missed OK paths set it to fmMissed.
    ''' </summary>
    Private mMode As FormModeEnum
    ''' <summary>
    ''' Form height captured in Load before Initialize runs, so the hidden date panel's height can
    ''' be subtracted from the original height and not from an already shrunk one.
    ''' </summary>
    Private InitialHeight As Integer
    ''' <summary>
    ''' Recreated before validation and before the pause prompts, and set to Nothing when the form
    ''' closes.
    ''' </summary>
    Private mResourceManager As New WIC.Common.ResourceManager()
    ''' <summary>
    ''' Only read on the single-missed path, where it widens the one preset appointment to its whole
    ''' household's missed appointments.
    ''' </summary>
    Private mPrintForHousehold As Boolean

    ''' <summary>
    ''' For the single-missed path the caller presets this list; the other paths overwrite it with
    ''' fetched data when OK or Refresh is pressed.
    ''' </summary>
    Public Property AppointmentListItems() As WIC.Calendar.AppointmentListItems
        Get
            Return mAppointmentListItems
        End Get
        Set(ByVal Value As WIC.Calendar.AppointmentListItems)
            mAppointmentListItems = Value
        End Set
    End Property

    Public Property MemberAddressInfoListItem() As WIC.Participant.MemberAddressInfoListItem
        Get
            Return mMemberAddressInfoListItem
        End Get
        Set(ByVal Value As WIC.Participant.MemberAddressInfoListItem)
            mMemberAddressInfoListItem = Value
        End Set
    End Property

    ''' <summary>
    ''' Must be assigned before the form is shown, since Load reads it to set the help keyword and
    ''' to configure the layout.
    ''' </summary>
    Public Property AppointmentNoticeReportType() As AppointmentNoticeReportTypeEnum
        Get
            Return mAppointmentNoticeReportType
        End Get
        Set(ByVal Value As AppointmentNoticeReportTypeEnum)
            mAppointmentNoticeReportType = Value
        End Set
    End Property

    Public Property Mode() As FormModeEnum

        Get
            Return mMode
        End Get
        Set(ByVal Value As FormModeEnum)
            mMode = Value
        End Set

    End Property

    ''' <summary>
    ''' Read when building the clinic filter in GenerateNoticeReport.
    ''' </summary>
    Public Property AppointmentRescheduleToClinic() As String
        Get
            Return mAppointmentReScheduleToClinic
        End Get
        Set(ByVal Value As String)
            mAppointmentReScheduleToClinic = Value
        End Set
    End Property

    ''' <summary>
    ''' Checked together with a non-empty preset list before the household fetch on the
    ''' single-missed path.
    ''' </summary>
    Public Property PrintForHousehold() As Boolean
        Get
            Return mPrintForHousehold
        End Get
        Set(ByVal Value As Boolean)
            mPrintForHousehold = Value
        End Set
    End Property
    ''' <summary>
    ''' Splits the current appointments into individual and group ids and sends both sets to the
    ''' calendar service in one call. Items with a non-empty GroupTopic count as group appointments.
    ''' For example, ids 5 and 9 with no topic and id 8 with a topic give "5,9" and "8", which split
    ''' to {"5","9"} and {"8"}.
    ''' </summary>
    Private Sub SetMissedNoticeProduced()
        Dim strMissedAppointmentIds As String = String.Empty
        Dim strMissedGroupAppointmentIds As String = String.Empty
        Dim strIds() As String
        Dim strGroupIds() As String

        'This sub routine expects the mAppointmentListItem populated with all applicable appointments.

        For Each objAppointmentListItem As WIC.Calendar.AppointmentListItem In mAppointmentListItems
            ' GroupTopic is read without a null check, so each item is expected to carry a string
            ' there, empty for individual appointments.
            If objAppointmentListItem.GroupTopic.Length > 0 Then
                ' The first id starts the string, and later ids are appended with a leading comma,
                ' so the joined text never begins or ends with a separator.
                If strMissedGroupAppointmentIds <> String.Empty Then
                    strMissedGroupAppointmentIds += "," + objAppointmentListItem.AppointmentId.ToString()
                Else
                    strMissedGroupAppointmentIds = CStr(objAppointmentListItem.AppointmentId)
                End If

            Else
                If strMissedAppointmentIds <> String.Empty Then
                    strMissedAppointmentIds += "," + objAppointmentListItem.AppointmentId.ToString()
                Else
                    strMissedAppointmentIds = CStr(objAppointmentListItem.AppointmentId)
                End If
            End If
        Next
        'Calls the calendar business object once to mark all appointments regardless of  
        'individual or group appoionments.

        strIds = strMissedAppointmentIds.Split(CChar(","))
        ' Both strings are split unconditionally, so a set with no ids becomes an array holding
        ' one empty string instead of Nothing.
        strGroupIds = strMissedGroupAppointmentIds.Split(CChar(","))

        WIC.ServiceAgents.Instance.CalendarServicesAgent.MarkMissedAppointmentsPrinted(strIds, strGroupIds)

    End Sub

    ''' <summary>
    ''' Same grouping as SetMissedNoticeProduced, but for queued notices. A set with no ids is
    ''' passed as Nothing instead of being split, so the service receives Nothing for an empty
    ''' individual or group set.
    ''' </summary>
    Private Sub MarkTheQueuedAppointment()
        Dim strQueuedAppointmentIds As String = String.Empty
        Dim strMissedGroupAppointmentIds As String = String.Empty
        Dim intQueuedAppointmentIds() As String = Nothing
        Dim intMissedGroupAppointmentIds() As String = Nothing

        For Each objAppointmentListItem As WIC.Calendar.AppointmentListItem In mAppointmentListItems
            If objAppointmentListItem.GroupTopic.Length > 0 Then
                If strMissedGroupAppointmentIds <> String.Empty Then
                    strMissedGroupAppointmentIds += "," + objAppointmentListItem.AppointmentId.ToString()
                Else
                    strMissedGroupAppointmentIds = CStr(objAppointmentListItem.AppointmentId)
                End If
            Else
                If strQueuedAppointmentIds <> String.Empty Then
                    strQueuedAppointmentIds += "," + objAppointmentListItem.AppointmentId.ToString()
                Else
                    strQueuedAppointmentIds = CStr(objAppointmentListItem.AppointmentId)
                End If
            End If
        Next

        ' Split only when at least one id was collected; otherwise the array keeps its initial
        ' Nothing.
        If strQueuedAppointmentIds <> String.Empty Then _
            intQueuedAppointmentIds = strQueuedAppointmentIds.Split(",".ToCharArray)

        If strMissedGroupAppointmentIds <> String.Empty Then _
            intMissedGroupAppointmentIds = strMissedGroupAppointmentIds.Split(",".ToCharArray)

        ' One service call marks both the individual and the group queued appointments as printed.
        WIC.ServiceAgents.Instance.CalendarServicesAgent.MarkQueuedAppointmentsPrinted(intQueuedAppointmentIds, intMissedGroupAppointmentIds)

    End Sub

    ''' <summary>
    ''' Prints the queued-notice batch from the current list. It looks up member mailing addresses,
    ''' optionally prints labels, enriches each appointment with clinic and member data, prints the
    ''' English and Spanish merges and, for the queued type only, marks the appointments. Errors are
    ''' shown through HandleException here and not passed on, so callers carry on after a failure.
    ''' </summary>
    Public Sub GenerateNoticeReport()
        Me.Cursor = Cursors.WaitCursor

        Try

            Dim objReportEngine As New WIC.Windows.Reporting.ReportEngine
            Dim printSettings As New WIC.Windows.Reporting.PrintSettings
            Dim objAuthenticationManager As New WIC.Shared.Security.AuthenticationManager
            Dim objUserProfile As New WIC.Security.UserProfile
            Dim objAgency As New WIC.Utilities.Agencies
            Dim objServiceSites As New WIC.Utilities.ServiceSites
            Dim objLocalReferenceData As New WIC.LocalCache.LocalReferenceData
            Dim objFilters1 As New Filters
            Dim objFilters2 As New Filters
            Dim objAppointmentListItemsSpanish As New WIC.Calendar.AppointmentListItems
            Dim objAppointmentListItemsEnglish As New WIC.Calendar.AppointmentListItems

            Dim strStateWicIds() As String
            Dim member As Integer
            Dim objMemberAddressInfoListItems As WIC.Participant.MemberAddressInfoListItems

            ' With no appointments the method returns at once; the Finally block still restores
            ' the cursor.
            If mAppointmentListItems.Count > 0 Then
                ' One slot per appointment, so a member with several appointments appears more
                ' than once in the address request.
                ReDim strStateWicIds(mAppointmentListItems.Count - 1)

                For member = 0 To mAppointmentListItems.Count - 1
                    strStateWicIds(member) = mAppointmentListItems.Item(member).StateWicId
                Next
                'Gets the mailing address of all the members who have an appt in current month
                'that are in this clinic.
                objMemberAddressInfoListItems = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetMemberAddress(strStateWicIds)
            Else
                Return
            End If

            'puts blank address labels first if InsertBlankLabelFirst is checked
            If ctlAddressLabels.GenerateLabelsFirst Then

                'Create the address labels report
                printSettings.PrinterName = ctlAddressLabels.SelectedPrinter

                'insert the number of blank address labels
                Dim InsertBlankAddress As Integer
                ' Pads the label sheet with blank address items at the front so printing starts at
                ' the chosen position. For example, a starting position of 4 inserts 3 blank
                ' items, and the first real label lands in slot 4.
                If ctlAddressLabels.StartingLabelPosition > 1 Then
                    InsertBlankAddress = ctlAddressLabels.StartingLabelPosition - 1
                    Dim j As Integer
                    For j = 0 To InsertBlankAddress - 1
                        Dim objMemberInfoListItem As New WIC.Participant.MemberAddressInfoListItem
                        objMemberAddressInfoListItems.Insert(0, objMemberInfoListItem)
                    Next
                End If

                'Get the report name based on the type of label being used
                Dim reportname As String
                reportname = ""

                ' Only the two known Avery label types map to a report file; any other type leaves
                ' the name empty.
                If ctlAddressLabels.LabelType = "Avery5160" Then
                    reportname = "AddressLabelsforHousehold_5160.rpt"
                ElseIf ctlAddressLabels.LabelType = "Avery5163" Then
                    reportname = "AddressLabelsforHousehold_5163.rpt"
                End If

                ' Labels are printed on the printer chosen in the label control, apart from the
                ' report printer used for the letters.
                objReportEngine.CreateReport(New AppointmentNoticeAddressReportDefinition(objMemberAddressInfoListItems, reportname), printSettings)

                'added for pause after printing labels -- generateLabelsFirst & PauseAfterPrintingLabels fields
                If ctlAddressLabels.PauseAfterPrintingLabels = True Then
                    mResourceManager = New WIC.Common.ResourceManager
                    ' The OK-only prompt blocks until the user dismisses it, so letter printing
                    ' does not start before then.
                    If MsgBox(mResourceManager.GetString(10300), MsgBoxStyle.OkOnly, Me.Text) = MsgBoxResult.Ok Then
                    End If
                End If
            End If


            ' Always true here, because an empty list returned earlier; the block holds the
            ' enrichment and printing steps.
            If mAppointmentListItems.Count > 0 Then

                'getting service_site details
                objLocalReferenceData = New WIC.LocalCache.LocalReferenceData
                objFilters1 = New Filters

                objFilters1.Add(New Filter("AgencyId", OperatorType.Equal, WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId), ComparerType.And)
                objFilters1.Add(New Filter("ServiceSiteId", OperatorType.Equal, mAppointmentReScheduleToClinic), ComparerType.And)

                ' Loads the rescheduled-to clinic's service site for the staff member's agency
                ' into objServiceSites.
                objLocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ServiceSites, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings, objServiceSites, objFilters1, False)

                For Each objAppointmentListItem As WIC.Calendar.AppointmentListItem In mAppointmentListItems
                    ' Fresh collection and filters for each appointment, so one item's site lookup
                    ' does not carry over to the next.
                    objServiceSites = New WIC.Utilities.ServiceSites
                    objFilters1 = New Filters

                    'formatting appointment time BR 4908
                    If objAppointmentListItem.AppointmentTime.IndexOf("AM") = -1 AndAlso objAppointmentListItem.AppointmentTime.IndexOf("PM") = -1 Then
                        objAppointmentListItem.AppointmentTime = WIC.Common.Utilities.ConvertStringToTime(objAppointmentListItem.AppointmentTime.Trim)
                    End If

                    ' The long date with weekday and month names and the letter date set to today
                    ' are both stored as text for the merge.
                    objAppointmentListItem.AppointmentDateStr = objAppointmentListItem.AppointmentDate.ToString("dddd, MMMM d, yyyy")
                    objAppointmentListItem.LetterDateStr = Today.ToString("MMMM d, yyyy")

                    'populating group topic description if  approningment type description is "Group Nutrition"
                    'a team is trying to make it general (so this logic can be used for other types of group appointment
                    If objAppointmentListItem.GroupTopic.Trim.Length > 0 Or _
                            objAppointmentListItem.TypeDescription.ToString.Trim.ToUpper = AptType.ToString.Trim.ToUpper Then
                        objAppointmentListItem.TypeDescription = "Group Nutrition - " & objAppointmentListItem.GroupTopic
                    End If

                    objFilters1 = New Filters

                    ' Finds this appointment's member among the fetched addresses by StateWicId,
                    ' which may match several entries, including duplicates from repeated ids.
                    objFilters1.Add(New Filter("StateWicId", OperatorType.Equal, objAppointmentListItem.StateWicId), ComparerType.And)

                    Dim memberaddresslist As New WIC.Participant.MemberAddressInfoListItems
                    memberaddresslist = CType(objMemberAddressInfoListItems.Search(objFilters1), WIC.Participant.MemberAddressInfoListItems)

                    ' Clinic and member fields are only filled when a member address was found;
                    ' otherwise the item keeps its earlier values.
                    If memberaddresslist.Count > 0 Then
                        objFilters1 = New Filters
                        objFilters1.Add(New Filter("AgencyId", OperatorType.Equal, objAppointmentListItem.AgencyId), ComparerType.And)
                        objFilters1.Add(New Filter("ServiceSiteId", OperatorType.Equal, objAppointmentListItem.ClinicId), ComparerType.And)
                        ' Looks up the appointment's own clinic by its agency and clinic ids; the
                        ' first match supplies the clinic address, and an empty result would make
                        ' the indexing below throw.
                        objLocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ServiceSites, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings, objServiceSites, objFilters1, False)

                        objAppointmentListItem.AgencyAddress = objServiceSites(0).Address
                        objAppointmentListItem.AgencyCity = objServiceSites(0).City
                        objAppointmentListItem.AgencyState = objServiceSites(0).StateCode
                        objAppointmentListItem.AgencyZip = WIC.Common.Utilities.FormatZip(objServiceSites(0).ZipCode.Trim)

                        objAppointmentListItem.Telephone = WIC.Common.Utilities.FormatPhone(objServiceSites(0).Telephone)

                        ' The first matching address record supplies the member's mailing address
                        ' and name.
                        objAppointmentListItem.MemberAddress = memberaddresslist.Item(0).MailAddress
                        objAppointmentListItem.MemberCity = memberaddresslist.Item(0).MailCity
                        objAppointmentListItem.MemberState = memberaddresslist.Item(0).MailState
                        objAppointmentListItem.MemberZip = WIC.Common.Utilities.FormatZip(memberaddresslist.Item(0).MailZip)
                        objAppointmentListItem.FirstName = memberaddresslist.Item(0).FirstName
                        objAppointmentListItem.LastName = memberaddresslist.Item(0).LastName

                    End If
                Next

                ' Spanish batch: items whose LanguagePreferred equals the Spanish code.
                objFilters2.Add(New Filter("LanguagePreferred", OperatorType.Equal, Spanish), ComparerType.And)

                objAppointmentListItemsSpanish = CType(mAppointmentListItems.Search(objFilters2), WIC.Calendar.AppointmentListItems)

                objFilters2 = Nothing
                objFilters2 = New Filters

                'added null condition , as most of the customer does not have language_preferred information
                'clients query is in BR#4372
                objFilters2.Add(New Filter("LanguagePreferred", OperatorType.Equal, English), ComparerType.And)
                ' English batch: the English code OR an empty value, so members with no recorded
                ' language get the English notice. Items with any other code match neither filter
                ' and are left out of both batches.
                objFilters2.Add(New Filter("LanguagePreferred", OperatorType.Equal, String.Empty), ComparerType.Or)

                objAppointmentListItemsEnglish = CType(mAppointmentListItems.Search(objFilters2), WIC.Calendar.AppointmentListItems)

                Dim strPrinterName As String
                Dim trayKind As Integer

                ' The report printer is looked up from the workstation's default printer settings;
                ' when none is set, nothing is printed or marked and a message is shown instead.
                If Not WIC.Windows.Common.frmDefaultPrinters.GetReportPrinterName(WIC.Shared.Settings.PrinterType.Report) Is Nothing Then

                    strPrinterName = WIC.Windows.Common.frmDefaultPrinters.GetReportPrinterName(WIC.Shared.Settings.PrinterType.Report).PrinterName
                    trayKind = WIC.Windows.Common.frmDefaultPrinters.GetReportTrayKind(WIC.Shared.Settings.PrinterType.Report)

                    If objAppointmentListItemsEnglish.Count > 0 Then

                        'added for the changes in the form for generating appointment letter
                        Dim objAppointmentNoticeMergeReport As New WIC.Calendar.AppointmentNoticeMergeReport(objAppointmentListItemsEnglish)

                        ' The postcard radio picks postcard over letter layout for both language
                        ' batches.
                        objAppointmentNoticeMergeReport.IsPostcard = rdoPostcard.Checked
                        objAppointmentNoticeMergeReport.IsSpanish = False
                        ' Both batches print with the queued-notice merge type; the English batch
                        ' goes first.
                        objAppointmentNoticeMergeReport.AppointmentType = WIC.Calendar.AppointmentNoticeMergeReport.AppointmentNoticeMergeType.QueuedNotice
                        objAppointmentNoticeMergeReport.PrintLetter(strPrinterName, trayKind, Application.StartupPath)
                    End If

                    If objAppointmentListItemsSpanish.Count > 0 Then

                        'added for the changes in the form for generating appointment letter
                        Dim objAppointmentNoticeMergeReport As New WIC.Calendar.AppointmentNoticeMergeReport(objAppointmentListItemsSpanish)

                        objAppointmentNoticeMergeReport.IsPostcard = rdoPostcard.Checked
                        objAppointmentNoticeMergeReport.IsSpanish = True
                        objAppointmentNoticeMergeReport.AppointmentType = WIC.Calendar.AppointmentNoticeMergeReport.AppointmentNoticeMergeType.QueuedNotice
                        objAppointmentNoticeMergeReport.PrintLetter(strPrinterName, trayKind, Application.StartupPath)
                    End If


                    'BR 4881
                    'Mark the appointment as notice produced by passing all the appointment
                    'of the current month to DB, so that the appt_notice_produced flg can be updated
                    'as YES for all these appointments
                    Select Case mAppointmentNoticeReportType
                        ' Only the queued type marks appointments; any other report type that
                        ' reaches this method prints without marking.
                        Case AppointmentNoticeReportTypeEnum.anrQueued

                            MarkTheQueuedAppointment()

                    End Select

                Else

                    Dim objResourceManager As New WIC.Common.ResourceManager()
                    ' The resource message's word "Printer" is rewritten to "Document Printer" to
                    ' point the user at the report printer setting.
                    MsgBox(objResourceManager.GetString(10470).Replace("Printer", "Document Printer"), MsgBoxStyle.OkOnly, Me.Text.ToString())

                End If

            End If

            objUserProfile = Nothing

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Sets up the layout from the report type and mode; Load must set InitialHeight first, because
    ''' the two no-range modes subtract the date panel's height from it.
    ''' </summary>
    Private Sub Initialize()
        Try
            Select Case mAppointmentNoticeReportType

                Case AppointmentNoticeReportTypeEnum.anrMissed
                    Me.Text = MissedApptTitle
                ' A single notice or a single missed appointment needs no date range, so the panel
                ' is hidden and the form shrinks by the panel's height.
                Case AppointmentNoticeReportTypeEnum.anrNotice
                    pnlDateRange.Visible = False
                    Me.Height = InitialHeight - pnlDateRange.Height
                    Me.Text = NoticeTitle
                Case AppointmentNoticeReportTypeEnum.anrQueued
                    Me.Text = QueuedApptTitle
                Case AppointmentNoticeReportTypeEnum.anrSingleMissed
                    Me.Text = MissedApptTitle
                    pnlDateRange.Visible = False
                    Me.Height = InitialHeight - pnlDateRange.Height
            End Select

            ' Only reschedule mode lets the user change the notice type; every other mode locks
            ' the group with Standard selected.
            If (mMode = FormModeEnum.fmReschedule) Then
                grpTypeOfApptNotice.Enabled = True
                rdoReschedule.Checked = True
                rdoStandard.Checked = False
            Else
                grpTypeOfApptNotice.Enabled = False
                rdoReschedule.Checked = False
                rdoStandard.Checked = True
            End If

            'added for pause after printing labels
            ctlAddressLabels.chkPauseAfterGeneratingLabels.Checked = True

        Catch ex As Exception
            ' Re-throw, do not handle exception at this level.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Loads every agency from the local cache, filters it by id and returns the first match's
    ''' address, or an empty string when no agency matches.
    ''' </summary>
    Private Function GetAgencyAddress(ByVal agencyId As String) As String
        Dim objAgency As New WIC.Utilities.Agencies
        Dim objLocalReferenceData As New WIC.LocalCache.LocalReferenceData
        Dim objFilters As New DRALENIA.BPDS.DataAccess.Filters

        Try
            objLocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.Agencies, WIC.Utilities.Mapping.AgencyMapping.GetMappings, objAgency, Nothing, False)
            objFilters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId), ComparerType.And)

            objAgency = CType(objAgency.Search(objFilters), WIC.Utilities.Agencies)

            If objAgency.Count > 0 Then
                Return objAgency(0).Address
            Else
                Return ""
            End If

        Catch ex As Exception
            Throw ex
        Finally
            objLocalReferenceData = Nothing
            objFilters = Nothing
            objAgency = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Collects every validation error into a rule set and, in Finally, throws one
    ''' FormVerificationException when any rule was added. The caller's handler therefore sees all
    ''' problems at once, and no fetch or print runs after a failure. An unexpected exception during
    ''' the checks is turned into an error rule with its message instead of propagating directly.
    ''' </summary>
    Private Sub Verify()

        Dim objRules As New DRALENIA.BPDS.Rules

        Try
            ClearHalo()
            mResourceManager = New WIC.Common.ResourceManager()

            Select Case mAppointmentNoticeReportType
                ' Queued notices look ahead: both dates are required and must be after today, so a
                ' date equal to today is rejected.
                Case AppointmentNoticeReportTypeEnum.anrQueued
                    'From date is required.
                    If (uccFromDate.Value Is System.DBNull.Value) Then
                        objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032).Replace("{Control Label}", "From Date"), "", "FromDate")
                    ElseIf uccFromDate.Value <= Today.Date Then
                        objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10602), "", "FromDate")
                    End If

                    'To date is required.
                    If (uccToDate.Value Is System.DBNull.Value) Then
                        objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032).Replace("{Control Label}", "To Date"), "", "ToDate")
                    ElseIf uccToDate.Value <= Today.Date Then
                        objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10602), "", "ToDate")
                    End If

                    'Verify the date range.
                    If Not (uccFromDate.Value Is System.DBNull.Value) And Not (uccToDate.Value Is System.DBNull.Value) Then
                        ' The range check compares the parsed control text and only runs when both
                        ' dates are present; a From date later than the To date is an error.
                        If (CDate(uccFromDate.Text).CompareTo(CDate(uccToDate.Text)) > 0) Then
                            objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10012), "", "DateRange")
                        End If
                    End If

                ' Missed notices look back: both dates are required and must not be after today,
                ' so today itself is allowed.
                Case AppointmentNoticeReportTypeEnum.anrMissed


                    'From date is required.
                    If (uccFromDate.Value Is System.DBNull.Value) Then
                        objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032).Replace("{Control Label}", "From Date"), "", "FromDate")
                    ElseIf uccFromDate.Value > Today.Date Then
                        objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10554), "", "FromDate")
                    End If

                    'To date is required.
                    If (uccToDate.Value Is System.DBNull.Value) Then
                        objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032).Replace("{Control Label}", "To Date"), "", "ToDate")
                    ElseIf uccToDate.Value > Today.Date Then
                        objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10554), "", "ToDate")
                    End If

                    'Verify the date range.
                    If Not (uccFromDate.Value Is System.DBNull.Value) And Not (uccToDate.Value Is System.DBNull.Value) Then
                        If (CDate(uccFromDate.Text).CompareTo(CDate(uccToDate.Text)) > 0) Then
                            objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10012), "", "DateRange")
                        End If
                    End If

            End Select

            'Either Letter or Postcard is required.
            If (rdoLetter.Checked.Equals(False) And rdoPostcard.Checked.Equals(False)) Then
                objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10041).Replace("{Control Label}", "Notice Type"), "", "NoticeType")
            End If

            ' Label checks run only when labels are to be printed first.
            If ctlAddressLabels.GenerateLabelsFirst = True Then

                'Address label printer is required.
                If (ctlAddressLabels.SelectedPrinter.Equals(String.Empty)) Then
                    objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10041).Replace("{Control Label}", "Address Label Printer"), "", "Address Label Printer")
                End If

                'Label type is required.
                If (ctlAddressLabels.cboLabelType.Text.Equals(String.Empty)) Then
                    objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10041).Replace("{Control Label}", "Label Type"), "", "Label Type")
                End If

                'Address label happens to be non-zero.
                If ctlAddressLabels.txtStartingLabelPosition.Enabled AndAlso ctlAddressLabels.StartingLabelPosition = 0 Then
                    objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032).Replace("{Control Label}", "Starting Label Position"), "", "Starting Label Position")
                End If

                'Address label position cannot be more than max labels per sheet.
                If ctlAddressLabels.txtStartingLabelPosition.Enabled AndAlso ctlAddressLabels.StartingLabelPosition > ctlAddressLabels.MaxLabelPerSheet Then
                    ' The "xx" placeholder in the message is replaced with the control's
                    ' labels-per-sheet maximum, so a sheet of 30 gives a limit of 30.
                    objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10165).Replace("xx", ctlAddressLabels.MaxLabelPerSheet.ToString), "", "Starting Label Position")
                End If

            End If


        Catch ex As Exception
            objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")

        Finally
            ' Runs in Finally, so errors collected before an exception are reported together with
            ' that exception's message.
            If objRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(objRules)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the shared list with queued appointments for the staff member's agency and clinic,
    ''' using the dates parsed from the date controls' text.
    ''' </summary>
    Private Sub GetQueuedAppointment()
        Try

            mAppointmentListItems = WIC.ServiceAgents.Instance.CalendarServicesAgent.GetQueuedAppointments( _
                                                WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId, _
                                                WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.ClinicId, _
                                                CDate(uccFromDate.Text), _
                                                CDate(uccToDate.Text))
        Catch ex As Exception
            ' Re-throw, do not handle exception at this level.
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the shared list with missed appointments for the staff member's agency and clinic
    ''' in the chosen range; the class display setting comes from the cached business rules.
    ''' </summary>
    Private Sub GetMissedAppointments()
        Try
            Dim blnDisplayClassesInMissedAppointmentFollowup As Boolean

            blnDisplayClassesInMissedAppointmentFollowup = WIC.LocalCache.BusinessRules.DispClassesInMissedAppointmentFollowup

            mAppointmentListItems = WIC.ServiceAgents.Instance.CalendarServicesAgent.GetMissedAppointments( _
                                                WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId, _
                                                WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.ClinicId, _
                                                CDate(uccFromDate.Value), _
                                                CType(uccToDate.Value, Date), Nothing, True, blnDisplayClassesInMissedAppointmentFollowup)


        Catch ex As Exception
            ' Re-throw, do not handle exception at this level.
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the one preset appointment with the missed appointments of its household on the
    ''' same date. It reads the first item before overwriting the list, so the list must be
    ''' non-empty, which the caller checks.
    ''' </summary>
    Private Sub GetMissedAppointmentsForHousehold()
        Try
            Dim blnDisplayClassesInMissedAppointmentFollowup As Boolean

            blnDisplayClassesInMissedAppointmentFollowup = WIC.LocalCache.BusinessRules.DispClassesInMissedAppointmentFollowup

            mAppointmentListItems = WIC.ServiceAgents.Instance.CalendarServicesAgent.GetMissedAppointments(
                        CStr(mAppointmentListItems(0).AppointmentDate), mAppointmentListItems(0).HouseholdId, blnDisplayClassesInMissedAppointmentFollowup)

        Catch ex As Exception
            ' Re-throw, do not handle exception at this level.
            Throw ex
        End Try

    End Sub


    ''' <summary>
    ''' Prints the missed-notice batch: it counts appointments per member, fetches addresses,
    ''' optionally prints labels, enriches each appointment with the current clinic's data and the
    ''' member's address, prints the English and Spanish merges and marks range-missed appointments.
    ''' Unlike GenerateNoticeReport it passes errors up to the OK handler.
    ''' </summary>
    Private Sub GenerateMissedAppointmentsReport()

        Try

            Dim objReportEngine As New WIC.Windows.Reporting.ReportEngine
            Dim printSettings As New WIC.Windows.Reporting.PrintSettings
            Dim objMemberAddressInfoListItems As New WIC.Participant.MemberAddressInfoListItems
            Dim objAuthenticationManager As New WIC.Shared.Security.AuthenticationManager
            Dim objLocalReferenceData As New WIC.LocalCache.LocalReferenceData
            Dim objFilters1 As New Filters
            Dim objFilters2 As New Filters
            Dim objAppointmentListItemsSpanish As New WIC.Calendar.AppointmentListItems
            Dim objAppointmentListItemsEnglish As New WIC.Calendar.AppointmentListItems
            Dim memberCount As Hashtable = New Hashtable
            ' Delimited list of the member ids seen so far; the leading "|" lets each lookup
            ' search for "|id|" so one id cannot match inside another.
            Dim tmpStateWID As String = "|"


            ' With no appointments the address list stays empty, yet the label step below can
            ' still print blank padding labels.
            If mAppointmentListItems.Count > 0 Then
                Dim member As Integer
                Dim strStateWicId As String

                'Sort the mAppointments by Member Id
                mAppointmentListItems.Sort("StateWicId", SortDirection.Ascending)

                ' Builds per-member appointment counts over the sorted list. For example, ids A1,
                ' A1, B2 give counts A1=2 and B2=1 and the delimited list "|A1|B2|".
                For member = 0 To mAppointmentListItems.Count - 1
                    strStateWicId = CStr(mAppointmentListItems.Item(member).StateWicId)
                    If tmpStateWID.IndexOf("|" + strStateWicId + "|") = -1 Then
                        memberCount.Add(strStateWicId, 1)
                        tmpStateWID = tmpStateWID + strStateWicId + "|"
                    Else
                        memberCount(strStateWicId) += 1
                    End If

                Next
                ' Addresses are requested once per distinct member by splitting the delimited id
                ' list.
                objMemberAddressInfoListItems = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetMemberAddress(tmpStateWID.Split(CChar("|")))
            End If


            'Now Add the the appointments to the report without the address.
            If ctlAddressLabels.GenerateLabelsFirst Then

                ' For postcards each member gets one label per missed appointment, so a member
                ' with 2 appointments yields 2 copies of the same address entry. The list is only
                ' replaced when at least one entry matched.
                If rdoPostcard.Checked Then
                    Dim tmpList As New WIC.Participant.MemberAddressInfoListItems
                    For Each MemberInfoListItem As WIC.Participant.MemberAddressInfoListItem In objMemberAddressInfoListItems
                        Dim Key As String = MemberInfoListItem.StateWicId
                        If memberCount.ContainsKey(Key) = True Then
                            For j As Integer = 1 To CInt(memberCount(Key))
                                tmpList.Add(MemberInfoListItem)
                            Next
                        End If
                    Next
                    If tmpList.Count > 0 Then
                        objMemberAddressInfoListItems = tmpList
                    End If

                End If

                'insert the number of blank address labels
                Dim InsertBlankAddress As Integer
                ' Same padding rule as the queued path: a starting position of 4 inserts 3 blank
                ' entries ahead of the real labels.
                If ctlAddressLabels.StartingLabelPosition > 1 Then
                    InsertBlankAddress = ctlAddressLabels.StartingLabelPosition - 1
                    Dim k As Integer
                    For k = 1 To InsertBlankAddress
                        Dim objMemberInfoListItem As New WIC.Participant.MemberAddressInfoListItem
                        objMemberAddressInfoListItems.Insert(0, objMemberInfoListItem)
                    Next
                End If

                'Get the report name based on the type of label being used
                Dim reportname As String
                reportname = ""

                If ctlAddressLabels.LabelType = "Avery5160" Then
                    reportname = "AddressLabelsforHousehold_5160.rpt"
                ElseIf ctlAddressLabels.LabelType = "Avery5163" Then
                    reportname = "AddressLabelsforHousehold_5163.rpt"
                End If

                'Create the address labels report
                printSettings.PrinterName = ctlAddressLabels.cboLabelPrinters.Text

                objReportEngine.CreateReport(New AppointmentNoticeAddressReportDefinition(objMemberAddressInfoListItems, reportname), printSettings)

                'added for pause after printing labels -- generateLabelsFirst & PauseAfterPrintingLabels fields
                If ctlAddressLabels.PauseAfterPrintingLabels = True Then
                    mResourceManager = New WIC.Common.ResourceManager
                    If MsgBox(mResourceManager.GetString(10300), MsgBoxStyle.OkOnly, Me.Text) = MsgBoxResult.Ok Then
                    End If
                End If
            End If


            ' Every appointment gets the clinic of the logged-in staff member, not a
            ' per-appointment clinic, so the first service-site match supplies all clinic fields.
            If mAppointmentListItems.Count > 0 Then

                'getting service_site details

                Dim objServiceSites As New WIC.Utilities.ServiceSites
                Dim objFilters As New Filters
                objFilters.Add(New Filter("AgencyId", OperatorType.Equal, WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId), ComparerType.And)
                objFilters.Add(New Filter("ServiceSiteId", OperatorType.Equal, WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.ClinicId), ComparerType.And)
                objLocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ServiceSites, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings, objServiceSites, objFilters, False)

                'getting member address details
                For Each objAppointmentListItem As WIC.Calendar.AppointmentListItem In mAppointmentListItems
                    objAppointmentListItem.AgencyAddress = objServiceSites(0).Address
                    objAppointmentListItem.AgencyCity = objServiceSites(0).City
                    objAppointmentListItem.AgencyState = objServiceSites(0).StateCode
                    objAppointmentListItem.AgencyZip = WIC.Common.Utilities.FormatZip(objServiceSites(0).ZipCode.Trim)
                    ' A blank time is left unchanged; any other time is trimmed and converted.
                    If objAppointmentListItem.AppointmentTime.Trim.Length > 0 Then objAppointmentListItem.AppointmentTime = WIC.Common.Utilities.ConvertStringToTime(objAppointmentListItem.AppointmentTime.Trim)
                    objAppointmentListItem.Telephone = WIC.Common.Utilities.FormatPhone(objServiceSites(0).Telephone)
                    objAppointmentListItem.AppointmentDateStr = objAppointmentListItem.AppointmentDate.ToString("dddd, MMMM d, yyyy")
                    objAppointmentListItem.LetterDateStr = Today.ToString("MMMM d, yyyy")
                    objFilters1 = New Filters
                    objFilters1.Add(New Filter("StateWicId", OperatorType.Equal, objAppointmentListItem.StateWicId), ComparerType.And)
                    Dim tmpmember As New WIC.Participant.MemberAddressInfoListItems
                    ' The first address whose StateWicId matches supplies the member fields; with
                    ' no match the item keeps its earlier values.
                    tmpmember = CType(objMemberAddressInfoListItems.Search(objFilters1), WIC.Participant.MemberAddressInfoListItems)
                    If tmpmember.Count > 0 Then
                        objAppointmentListItem.MemberAddress = tmpmember.Item(0).MailAddress
                        objAppointmentListItem.MemberCity = tmpmember.Item(0).MailCity
                        objAppointmentListItem.MemberState = tmpmember.Item(0).MailState
                        objAppointmentListItem.MemberZip = WIC.Common.Utilities.FormatZip(tmpmember.Item(0).MailZip)
                        objAppointmentListItem.FirstName = tmpmember.Item(0).FirstName
                        objAppointmentListItem.LastName = tmpmember.Item(0).LastName
                    End If

                Next

                ' Same language split as the queued path: Spanish code alone; English code or
                ' empty; any other code is in neither batch.
                objFilters2.Add(New Filter("LanguagePreferred", OperatorType.Equal, Spanish), ComparerType.And)

                objAppointmentListItemsSpanish = CType(mAppointmentListItems.Search(objFilters2), WIC.Calendar.AppointmentListItems)

                objFilters2 = Nothing
                objFilters2 = New Filters
                'added null condition , as most of the customer  does not have language_preferred information
                'clients query is in BR#4372
                'can we have an WIC client that does not speak English or Spanish (Customer information not put in)?  Go with speak spanish for those cases.
                objFilters2.Add(New Filter("LanguagePreferred", OperatorType.Equal, English), ComparerType.And)
                objFilters2.Add(New Filter("LanguagePreferred", OperatorType.Equal, String.Empty), ComparerType.Or)

                objAppointmentListItemsEnglish = CType(mAppointmentListItems.Search(objFilters2), WIC.Calendar.AppointmentListItems)

                Dim strPrinterName As String = String.Empty
                Dim objPrinterSetting As New WIC.Shared.Settings.PrinterSetting
                objPrinterSetting = WIC.Windows.Common.frmDefaultPrinters.GetReportPrinterName(WIC.Shared.Settings.PrinterType.Report)

                ' A missing report printer stops the run with an exception, which reaches the OK
                ' handler's error handling, before any letters print or appointments are marked.
                If objPrinterSetting Is Nothing Then
                    Throw New ApplicationException("No printer has been specified for this workstation.")
                Else
                    strPrinterName = objPrinterSetting.PrinterName
                End If

                Dim trayKind As Integer

                trayKind = WIC.Windows.Common.frmDefaultPrinters.GetReportTrayKind(WIC.Shared.Settings.PrinterType.Report)

                If objAppointmentListItemsEnglish.Count > 0 Then

                    'added for the changes in the form for generating appointment letter
                    Dim objAppointmentNoticeMergeReport As New WIC.Calendar.AppointmentNoticeMergeReport(objAppointmentListItemsEnglish)

                    objAppointmentNoticeMergeReport.IsPostcard = rdoPostcard.Checked
                    objAppointmentNoticeMergeReport.IsSpanish = False
                    ' Both batches use the missed merge type; the English batch goes first.
                    objAppointmentNoticeMergeReport.AppointmentType = WIC.Calendar.AppointmentNoticeMergeReport.AppointmentNoticeMergeType.Missed

                    objAppointmentNoticeMergeReport.PrintLetter(strPrinterName, trayKind, Application.StartupPath)

                End If

                If objAppointmentListItemsSpanish.Count > 0 Then

                    'added for the changes in the form for generating appointment letter
                    Dim objAppointmentNoticeMergeReport As New WIC.Calendar.AppointmentNoticeMergeReport(objAppointmentListItemsSpanish)

                    objAppointmentNoticeMergeReport.IsPostcard = rdoPostcard.Checked
                    objAppointmentNoticeMergeReport.IsSpanish = True
                    objAppointmentNoticeMergeReport.AppointmentType = WIC.Calendar.AppointmentNoticeMergeReport.AppointmentNoticeMergeType.Missed

                    objAppointmentNoticeMergeReport.PrintLetter(strPrinterName, trayKind, Application.StartupPath)

                End If

                'BR 4705 && BR 4881 && BR 4907
                'Mark the appointment as notice produced by passing all the appointment
                'of the current month to DB, so that the appt_notice_produced flg can be updated
                'as YES for all these appointments
                If AppointmentNoticeReportType = AppointmentNoticeReportTypeEnum.anrMissed Then
                    SetMissedNoticeProduced()
                End If
            End If
            objAppointmentListItemsSpanish = Nothing
            objAppointmentListItemsEnglish = Nothing
            objFilters2 = Nothing

            objReportEngine = Nothing
            printSettings = Nothing

        Catch ex As Exception
            ' Re-throw, do not handle exception at this level.
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Validates, fetches according to the report type, shows the count, runs the matching
    ''' generator and warns when nothing was found. Because Verify throws on any error, nothing is
    ''' fetched or printed after a failed check.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            Verify()

            lblMissedApptNotice.Text = ""

            ' The range path always fetches fresh data; the count label is set before printing,
            ' and the warning comes after the generator has run with an empty list.
            If AppointmentNoticeReportType = AppointmentNoticeReportTypeEnum.anrMissed Then
                mMode = FormModeEnum.fmMissed

                GetMissedAppointments()

                If mAppointmentListItems.Count > 0 Then
                    lblMissedApptNotice.Text = mAppointmentListItems.Count.ToString() + " Missed appointment notices to be generated."
                End If

                GenerateMissedAppointmentsReport()

                If mAppointmentListItems.Count = 0 Then
                    MsgBox(mResourceManager.GetString(10171), MsgBoxStyle.Exclamation, Me.Text)
                End If

            ElseIf AppointmentNoticeReportType = AppointmentNoticeReportTypeEnum.anrSingleMissed Then
                mMode = FormModeEnum.fmMissed

                ' Without PrintForHousehold, or with an empty preset list, the preset list is
                ' printed as given.
                If mPrintForHousehold = True And mAppointmentListItems.Count > 0 Then
                    GetMissedAppointmentsForHousehold()
                End If

                If mAppointmentListItems.Count > 0 Then
                    lblMissedApptNotice.Text = mAppointmentListItems.Count.ToString() + " Missed appointment notices to be generated."
                End If

                GenerateMissedAppointmentsReport()

                If mAppointmentListItems.Count = 0 Then
                    MsgBox(mResourceManager.GetString(10171), MsgBoxStyle.Exclamation, Me.Text)
                End If

            ElseIf AppointmentNoticeReportType = AppointmentNoticeReportTypeEnum.anrQueued Then

                ' Queued appointments are fetched fresh and then printed by GenerateNoticeReport,
                ' which also marks them.
                GetQueuedAppointment()
                If mAppointmentListItems.Count > 0 Then
                    lblMissedApptNotice.Text = mAppointmentListItems.Count.ToString() + " Appointment notices queued for production."
                End If

                GenerateNoticeReport()

                If mAppointmentListItems.Count = 0 Then
                    MsgBox(mResourceManager.GetString(10171), MsgBoxStyle.Exclamation, Me.Text)
                End If

            ElseIf AppointmentNoticeReportType <> AppointmentNoticeReportTypeEnum.anrNotice Then
                GenerateNoticeReport()
            End If


            ' Only reached when no exception escaped the steps above; the form's dialog result
            ' becomes OK.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmGenerateAppointmentNotice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        ' The help file path is relative to the application's base directory; only the missed and
        ' queued types get a topic keyword.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"

        Select Case mAppointmentNoticeReportType
            Case AppointmentNoticeReportTypeEnum.anrMissed
                Me.HelpProvider1.SetHelpKeyword(Me, "Clinic\Generate_Missed_Appointment_Notices_SCREEN.htm")
            Case AppointmentNoticeReportTypeEnum.anrQueued
                Me.HelpProvider1.SetHelpKeyword(Me, "Clinic\Generate_Queued_Appointment_Notices_SCREEN.htm")
        End Select

        Dim resManager As New WIC.Common.ResourceManager
        Try
            Me.Icon = resManager.GetIcon(4119)

            ' Must come before Initialize, which shrinks the form relative to this height.
            Me.InitialHeight = Me.Height
            Initialize()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            resManager = Nothing
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub frmGenerateAppointmentNotice_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        mResourceManager = Nothing
    End Sub

    ''' <summary>
    ''' Runs the same validation and fetch as OK but prints nothing; the label shows the count, and
    ''' a count of exactly 1 turns "notices" into "notice".
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Verify()

            lblMissedApptNotice.Text = ""

            If AppointmentNoticeReportType = AppointmentNoticeReportTypeEnum.anrQueued Then

                GetQueuedAppointment()

                If mAppointmentListItems.Count > 0 Then
                    lblMissedApptNotice.Text = mAppointmentListItems.Count.ToString() + " Appointment notices queued for production"
                End If

            ElseIf AppointmentNoticeReportType = AppointmentNoticeReportTypeEnum.anrMissed Then

                GetMissedAppointments()

                If mAppointmentListItems.Count > 0 Then
                    lblMissedApptNotice.Text = mAppointmentListItems.Count.ToString() + " Missed appointment notices to be generated"
                End If

            End If

            ' Runs for every report type, so with a preset or earlier list the singular wording
            ' and the empty warning follow that list's count.
            If Me.mAppointmentListItems.Count = 1 Then
                lblMissedApptNotice.Text = lblMissedApptNotice.Text.Replace("notices", "notice")
            End If

            If mAppointmentListItems.Count = 0 Then
                MsgBox(mResourceManager.GetString(10171), MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Routes Enter presses that reach the form to the OK handler, so they validate, fetch and
    ''' print exactly like a click.
    ''' </summary>
    Private Sub frmGenerateAppointmentNotice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        If Asc(e.KeyChar) = EnterKey Then
            btnOK_Click(sender, e)
        End If

    End Sub

End Class
End Namespace
