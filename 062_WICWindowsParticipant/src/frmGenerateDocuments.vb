' Presents a list of printable clinic documents and hands a double-click on one of them to the
' routine that produces it. On load, the list holds only the document kinds whose reference
' dictionary entry in the DOCUMENTS category exists exactly once and is active. The caption of
' each item is then the key for dispatch. The notice flows (non-participation, official
' notifications, queued ineligibility) each rebuild the shared ReportDialog field, read clinics, a
' date range and label options from it, fetch records, optionally print address labels first, and
' then send letters split by language. The blank-form flows collect a language and copy count from
' a small dialog and print one fixed document.
Imports System.Text
Imports System.ComponentModel
Imports WIC.Shared.Settings
Imports WIC.Shared.Security
Imports WIC.Common

''' <summary>
''' A form that only selects and launches documents. All the data and printing work goes to service
''' agents, report definitions, the report manager and mail-merge engines, and the only state it
''' keeps between calls is the resource manager, the staff name buffer and the current report
''' dialog.
''' </summary>
Public Class frmGenerateDocuments
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Event Handlers"

    ''' <summary>
    ''' Each value is compared with the ExternalID of a DOCUMENTS reference dictionary row in
    ''' AddItemsToReportList. A number must therefore match the stored data, not just differ from
    ''' the other members. Changing a value hides or shows a different list item.
    ''' </summary>
    Private Enum DocumentID
        QueuedAppointmentNotices = 1
        MissedAppointmentNotices = 2
        NonParticipationReminderNotices = 3
        PendingTerminationNotices = 4
        MultipurposeAffidavit = 5
        AlternateAuthorizedRepForm = 6
        ProxyForm = 7
        PrescriptionFormulaRequest = 8
        QueuedIneligibilityNotices = 9
        BreastpumpLiabilityRelease = 10
    End Enum
#End Region


    ''' <summary>
    ''' Created in the Load handler. The list image, the form icon and the pause messages shown
    ''' after label printing all read from it, so every path that uses it relies on Load having run
    ''' first.
    ''' </summary>
    Private mResourceManager As WIC.Common.ResourceManager
    Private mApplicationMode As ApplicationMode
    ''' <summary>
    ''' GetStaffMember appends "LastName FirstName" here. Nothing in this class clears the builder,
    ''' so each further call appends another name directly after the first.
    ''' </summary>
    Private mStaffMemberName As New StringBuilder
    ''' <summary>
    ''' Holds the profile the system service returns for the authenticated user in GetStaffMember.
    ''' Its names are copied into mStaffMemberName.
    ''' </summary>
    Private UserProfile As WIC.Security.UserProfile

    ''' <summary>
    ''' Assigned to Me.Text in Load. Most error messages use Me.Text as their caption, so this is
    ''' also the title of those messages.
    ''' </summary>
    Private Const WindowTitle As String = "Generate Documents"

    ''' <summary>
    ''' Each ItemText constant is both the caption shown in the list and the key that the
    ''' double-click handler and ReportDialog_OnRefresh compare against. If a caption changes here
    ''' without the matching Case, a double-click does nothing.
    ''' </summary>
    Private Const QueuedAppointmentNoticesItemText As String = "Queued Appointment Notices"
    Private Const QueuedAppointmentNoticesSubItemText As String = "Prints all appointment notices queued for later"

    Private Const MissedAppointmentNoticesItemText As String = "Missed Appointment Notices"
    Private Const MissedAppointmentNoticesSubItemText As String = "Prints all missed appointment notices"

    Private Const NonParticipationReminderNoticesItemText As String = "Non-participation Reminder Notices"
    Private Const NonParticipationReminderNoticesSubItemText As String = "Prints letters and labels for non-participation and failure to recertify"
    ''' <summary>
    ''' Dialog titles are set on the report dialog and also used as the caption of that flow's
    ''' message boxes.
    ''' </summary>
    Private Const NonparticipationReminderNoticesDialog As String = "Generate Non-participation Reminder Notices"

    Private Const PendingTerminationNoticesItemText As String = "Official Notifications"
    ''' <summary>
    ''' The SubItemText constants go only into the list's second column. Dispatch never reads them,
    ''' so editing them changes only what the user sees.
    ''' </summary>
    Private Const PendingTerminationNoticesSubItemText As String = "Print Official Notifications for qualifying"
    Private Const PendingTerminationNoticesDialog As String = "Generate Official Notifications"

    Private Const QueuedIneligibilityNoticesItemText As String = "Queued Ineligibility Notices"
    Private Const QueuedIneligibilityNoticesSubItemText As String = "Print all ineligibility notices queued for later production"

    Private Const MultipurposeAffidavitItemText As String = "Multi-purpose Affidavit Form"
    Private Const MultipurposeAffidavitSubItemText As String = "Print blank multi-purpose affidavit forms"

    Private Const AlternateAuthorizedRepFormItemText As String = "Alternate Authorized Rep. Form"
    Private Const AlternateAuthorizedRepFormSubItemText As String = "Prints blank alternate authorized representative"

    Private Const ProxyFormItemText As String = "Proxy Form"
    Private Const ProxyFormSubItemText As String = "Print blank proxy forms"

    Private Const PrescriptionFormulaRequestItemText As String = "Prescription Formula Request"
    Private Const PrescriptionFormulaRequestSubItemText As String = "Print Prescription Formula Request a Clinic"

    Private Const BreastpumpLiabilityReleaseItemText As String = "Breast Pump Liability Release Statement"
    Private Const BreastpumpLiabilityReleaseSubItemText As String = "Print Breast Pump Liability Release Statement"

    ''' <summary>
    ''' Language codes compared with the blank-document dialog's LangaugeCode and passed to report
    ''' definitions. The non-participation flow filters on the same literal values. The affidavit
    ''' and proxy forms treat any code other than the Spanish one as English.
    ''' </summary>
    Private Const Spanish As String = "A"
    Private Const English As String = "3"

    ''' <summary>
    ''' Descriptions given to the blank-document dialog by the two mail-merge forms. They are
    ''' separate from the list captions, so the dialog can show different wording from the list.
    ''' </summary>
    Private Const PrescriptionFormulaRequestDescription As String = "Prescription Formula Request"
    Private Const BreastpumpLiabilityReleaseDescription As String = "Breast Pump Liability Release"

    ''' <summary>
    ''' Used both as the ineligibility dialog title and as the caption of its "no notices" and pause
    ''' messages.
    ''' </summary>
    Private Const IneligibilityReportDialogTitle = "Generate Ineligibility Notices"

    ''' <summary>
    ''' Stores and returns the mode as given. No code in this form reads it.
    ''' </summary>
    Public Property ApplicationMode() As ApplicationMode
        Get
            Return mApplicationMode
        End Get
        Set(ByVal Value As ApplicationMode)
            mApplicationMode = Value
        End Set
    End Property

    ''' <summary>
    ''' Declared WithEvents so that ReportDialog_OnRefresh stays attached to whichever instance this
    ''' field holds. Each notice flow assigns a new dialog here, and that assignment moves the
    ''' handler to the new instance. Refresh counts therefore come from the dialog that is currently
    ''' open.
    ''' </summary>
    Private WithEvents ReportDialog As WIC.Windows.Common.frmReportDialogWithStatusInformation = New WIC.Windows.Common.frmReportDialogWithStatusInformation

    ''' <summary>
    ''' Applies the shared layout for every notice dialog: labels docked at the bottom, the date
    ''' range and status panel at fixed points, a taller client area and the notice type control
    ''' shown. Callers must run this before their own With block, because they then undock and move
    ''' CtlAddressLabels and the destination control. Reversing the order would put back the bottom
    ''' docking.
    ''' </summary>
    Private Sub SettingReportDialogWithStatusInformation(ByVal ReportDialog As WIC.Windows.Common.frmReportDialogWithStatusInformation)
        With ReportDialog
            Try
                With .CtlAddressLabels
                    .Dock = DockStyle.Bottom
                End With
                With ReportDialog
                    ' The date group has to be undocked first; otherwise the explicit Location
                    ' below would be ignored by the layout engine.
                    .grpDateRange.Dock = DockStyle.None
                    .grpDateRange.Location = New System.Drawing.Point(8, 112)
                    .pnlStatusInformation.Location = New System.Drawing.Point(8, 156)
                    ' The OK/Cancel panel docks below the report destination the notices place at (1, 401).
                    .ClientSize = New System.Drawing.Size(.ClientSize.Width, 545)
                End With
                ' This control is shown here, but every caller then sets ShowNoticeType to False
                ' once its dialog closes, so it is visible only while the dialog is open.
                With .CtlNoticeType
                    .Visible = True
                End With

            Catch ex As Exception
                Throw ex
            Finally
                ' Resets the cursor even when layout throws. The exception itself is rethrown to
                ' the calling flow, whose own Catch reports it.
                Me.Cursor = Cursors.Default
            End Try
        End With

    End Sub
    ''' <summary>
    ''' Raised by the current report dialog when it asks for a record count. It repeats the same
    ''' service query the chosen flow will run, keyed on the text of the list item still selected in
    ''' this form, and writes only the count back to the event args. The selection cannot change
    ''' meanwhile because the dialog is modal over this form.
    ''' </summary>
    Private Sub ReportDialog_OnRefresh(ByVal Sender As Object, ByVal e As WIC.Common.ReportDialogEventArgs) Handles ReportDialog.OnRefresh
        Try
            Dim clinicId As String = e.SelectedClinicIds
            ' SelectedClinicIds is a comma-separated string. For example "12,15" becomes
            ' {"12","15"}, and an empty string becomes a one-element array holding "".
            Dim clinicArray As String() = clinicId.Split(CType(",", Char))

            '----------Non-participation Reminder Notices------------------
            If lstReportSelection.SelectedItems(0).Text = NonParticipationReminderNoticesItemText Then
                Dim results As WIC.Participant.NonParticipationRemainderNoticeListItems = ServiceAgents.Instance.ParticipantServicesAgent.GetNonParticipationRemainderNoticeListItems(clinicArray, e.StartDate, e.EndDate, ApplicationManager.CurrentStaffMember.Location.AgencyId)
                ' A count of zero leaves ResultCollectionCount with whatever value the event args
                ' already had. The dialog is then responsible for showing that nothing was found.
                If Not results Is Nothing And results.Count > 0 Then
                    e.ResultCollectionCount = results.Count
                End If
                ' The result list is needed only for its count, so the local reference is cleared
                ' at once.
                results = Nothing
            End If
            '---------------Official Notification-----------------------
            If lstReportSelection.SelectedItems(0).Text = PendingTerminationNoticesItemText Then
                Dim results As WIC.Participant.PendingTerminationNoticeListItems = ServiceAgents.Instance.ParticipantServicesAgent.GetPendingTerminationNoticeListItems(clinicArray, e.StartDate, e.EndDate, ApplicationManager.CurrentStaffMember.Location.AgencyId)
                If Not results Is Nothing And results.Count > 0 Then
                    e.ResultCollectionCount = results.Count
                End If
                Results = Nothing
            End If
            '-------------Queued Ineligibility Notices------------------
            If lstReportSelection.SelectedItems(0).Text = QueuedIneligibilityNoticesItemText Then
                ' Unlike the other two queries, this one is not limited by the staff member's
                ' agency. It matches the call ShowQueuedIneligibilityReportDialog makes later.
                Dim results As WIC.Participant.IneligibilityNotices = ServiceAgents.Instance.ParticipantServicesAgent.GetIneligibilityNoticeListItems(clinicArray, e.StartDate, e.EndDate)
                If results.Count > 0 Then
                    e.ResultCollectionCount = results.Count
                End If
                results = Nothing
            End If
        Catch ex As Exception
            ' Errors during a refresh are reported here and not passed back into the dialog, so
            ' the dialog stays open.
            HandleException(ex, Me.Text)
        End Try
    End Sub


    ''' <summary>
    ''' Opens the calendar module's appointment notice form in missed-notice mode. That form does
    ''' all the selection and printing.
    ''' </summary>
    Private Sub CallMissedAppointments()
        Dim frmGenerateAppointmentNotice As WIC.Windows.Calendar.frmGenerateAppointmentNotice = New WIC.Windows.Calendar.frmGenerateAppointmentNotice
        Try
            frmGenerateAppointmentNotice.AppointmentNoticeReportType = WIC.Windows.Calendar.AppointmentNoticeReportTypeEnum.Missed
            frmGenerateAppointmentNotice.ShowDialog()
        Catch ex As Exception
            ' Rethrown to lstReportSelection_DoubleClick, which reports it with HandleException.
            Throw ex
        Finally
            ' The modal form is disposed in Finally so that its resources are released whether
            ' ShowDialog returns normally or throws.
            frmGenerateAppointmentNotice.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Prints a blank affidavit. The small dialog supplies language and copy count; after OK, two
    ''' report parameters are built and the definition goes to the laser printer in portrait,
    ''' single-sided.
    ''' </summary>
    Private Sub DisplayMultipurposeAffidavitForm()
        Dim ReportManager As WIC.Windows.Reporting.ReportManager = New WIC.Windows.Reporting.ReportManager
        Dim parameter As WIC.Reporting.ReportParameter = New WIC.Reporting.ReportParameter
        Dim documentGenerator As frmGenerateBlankDocuments = New frmGenerateBlankDocuments
        Dim reportParameters As WIC.Reporting.ReportParameter()
        Dim stateProfile As WIC.Common.StateProfile = New WIC.Common.StateProfile
        Try
            documentGenerator.DocumentTypeDescription = MultipurposeAffidavitItemText
            documentGenerator.HelpNameSpace = "..\help\clinic.chm"
            documentGenerator.HelpProvider = "Clinic\Generate_Multi-purpose_Affidavit_Form_SCREEN.htm"
            ' The state profile is fetched before the dialog is shown. A service failure therefore
            ' ends the method through HandleException before the user sees any dialog.
            stateProfile = ServiceAgents.Instance.ParticipantServicesAgent.GetStateProfile()
            If (documentGenerator.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                ' Builds a ReportParameter array of length 2 through Array.CreateInstance using
                ' the type of the placeholder parameter. The slots start empty, so each one is
                ' filled with a new ReportParameter before its Name is set.
                reportParameters = CType(Array.CreateInstance(parameter.GetType(), 2), WIC.Reporting.ReportParameter())
                reportParameters.SetValue(New WIC.Reporting.ReportParameter, 0)
                reportParameters(0).Name = "parReportName"
                reportParameters(0).Value = "SpecialFormula"

                reportParameters.SetValue(New WIC.Reporting.ReportParameter, 1)
                reportParameters(1).Name = "parState"
                ' parState carries the state report heading from the local business rules cache.
                reportParameters(1).Value = LocalCache.BusinessRules.GetReportHeading()

                ' Only the Spanish code selects the Spanish definition. Every other value,
                ' including an empty one, prints in English.
                If documentGenerator.LangaugeCode = Spanish Then
                    ReportManager.SendReportToPrinter(New MultipurposeAffidavitReportDefinition(reportParameters, Spanish), PrinterType.LaserPrinter, documentGenerator.NumberOfCopies, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.Single)
                Else
                    ReportManager.SendReportToPrinter(New MultipurposeAffidavitReportDefinition(reportParameters, English), PrinterType.LaserPrinter, documentGenerator.NumberOfCopies, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.Single)
                End If

            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' Only references are cleared here. documentGenerator is not disposed in this method.
            stateProfile = Nothing
            ReportManager = Nothing
            parameter = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the affidavit, but with a single parReportName parameter and no state
    ''' profile lookup.
    ''' </summary>
    Private Sub DisplayProxyForm()
        Dim ReportManager As WIC.Windows.Reporting.ReportManager = New WIC.Windows.Reporting.ReportManager
        Dim parameter As WIC.Reporting.ReportParameter = New WIC.Reporting.ReportParameter
        Dim documentGenerator As frmGenerateBlankDocuments = New frmGenerateBlankDocuments
        Dim reportParameters As WIC.Reporting.ReportParameter()
        Try
            documentGenerator.DocumentTypeDescription = ProxyFormItemText
            documentGenerator.HelpNameSpace = "..\help\clinic.chm"
            documentGenerator.HelpProvider = "Clinic\Generate_Proxy_Form_SCREEN.htm"
            If (documentGenerator.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                ' One-element parameter array; the slot is filled before use, as in the affidavit.
                reportParameters = CType(Array.CreateInstance(parameter.GetType(), 1), WIC.Reporting.ReportParameter())
                reportParameters.SetValue(New WIC.Reporting.ReportParameter, 0)
                reportParameters(0).Name = "parReportName"
                reportParameters(0).Value = "SpecialFormula"
                If documentGenerator.LangaugeCode = Spanish Then
                    ReportManager.SendReportToPrinter(New ProxyFormReportDefinition(reportParameters, Spanish), PrinterType.LaserPrinter, documentGenerator.NumberOfCopies, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.Single)
                Else
                    ReportManager.SendReportToPrinter(New ProxyFormReportDefinition(reportParameters, English), PrinterType.LaserPrinter, documentGenerator.NumberOfCopies, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.Single)
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ReportManager = Nothing
            parameter = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Prints a blank alternate authorized representative form. Unlike the affidavit and proxy
    ''' forms, it passes the dialog's language code to the definition unchanged.
    ''' </summary>
    Private Sub DisplayAlternateAuthorizedRepresenativeForm()
        Dim ReportManager As WIC.Windows.Reporting.ReportManager = New WIC.Windows.Reporting.ReportManager
        Dim parameter As WIC.Reporting.ReportParameter = New WIC.Reporting.ReportParameter
        Dim documentGenerator As frmGenerateBlankDocuments = New frmGenerateBlankDocuments
        Dim reportParameters As WIC.Reporting.ReportParameter()
        Dim stateProfile As WIC.Common.StateProfile = New WIC.Common.StateProfile
        Try
            ' This description is a literal that differs from the list caption
            ' AlternateAuthorizedRepFormItemText, so the two texts can be changed independently.
            documentGenerator.DocumentTypeDescription = "Alternate Authorized Representative Form"
            documentGenerator.HelpNameSpace = "..\help\clinic.chm"
            documentGenerator.HelpProvider = "Clinic\Generate_Alternate_Authorized_Representative_Form_SCREEN.htm"
            stateProfile = ServiceAgents.Instance.ParticipantServicesAgent.GetStateProfile()
            If (documentGenerator.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                reportParameters = CType(Array.CreateInstance(parameter.GetType(), 1), WIC.Reporting.ReportParameter())
                reportParameters.SetValue(New WIC.Reporting.ReportParameter, 0)
                reportParameters(0).Name = "parReportName"
                ' Here parReportName carries the report heading, not the "SpecialFormula" value
                ' the other blank forms use.
                reportParameters(0).Value = LocalCache.BusinessRules.GetReportHeading()
                ' Both branches make the same call with documentGenerator.LangaugeCode. The branch
                ' has no effect on which language reaches the definition.
                If documentGenerator.LangaugeCode = Spanish Then
                    ReportManager.SendReportToPrinter(New AlternateAuthorizedRepresenativeFormDefinition(reportParameters, documentGenerator.LangaugeCode), PrinterType.LaserPrinter, documentGenerator.NumberOfCopies, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.Single)
                Else
                    ReportManager.SendReportToPrinter(New AlternateAuthorizedRepresenativeFormDefinition(reportParameters, documentGenerator.LangaugeCode), PrinterType.LaserPrinter, documentGenerator.NumberOfCopies, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.Single)
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ReportManager = Nothing
            stateProfile = Nothing
            parameter = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Non-participation reminder flow. It shows the configured report dialog, fetches reminder
    ''' items for the chosen clinics and dates, and splits them into Spanish and English lists by
    ''' LanguagePreference. It optionally prints address labels for all items, then sends the
    ''' letters as large-envelope or postcard output to the chosen destination. Cancelling the
    ''' dialog does nothing.
    ''' </summary>
    Private Sub GenerateNonParticipationNoticeLetter()
        Dim NonParticipationRemainderNoticeListItems_origin As WIC.Participant.NonParticipationRemainderNoticeListItems
        Dim NonParticipationRemainderNoticeListItems_spanish, NonParticipationRemainderNoticeListItems_english As WIC.Participant.NonParticipationRemainderNoticeListItems
        Dim parameter As WIC.Reporting.ReportParameter = New WIC.Reporting.ReportParameter
        Dim filters As DRALENIA.BPDS.DataAccess.Filters = New DRALENIA.BPDS.DataAccess.Filters
        Dim reportParameters As WIC.Reporting.ReportParameter()
        Dim nlistitem As WIC.Participant.NonParticipationRemainderNoticeListItem
        Dim nType As WIC.Windows.Common.NoticeTypeEnumType
        Dim clinicId As String
        Dim StateWicIdArray As String()

        ' Empty lists are created up front. When records are found, these are replaced by the two
        ' language searches.
        NonParticipationRemainderNoticeListItems_spanish = New WIC.Participant.NonParticipationRemainderNoticeListItems
        NonParticipationRemainderNoticeListItems_english = New WIC.Participant.NonParticipationRemainderNoticeListItems
        ' Assigning a new dialog to the WithEvents field moves the OnRefresh handler to it. A
        ' dialog left over from an earlier run is no longer used.
        ReportDialog = New WIC.Windows.Common.frmReportDialogWithStatusInformation
        ReportDialog.HelpProvider = "Clinic\Generate_Non-participation_Reminder_Notices_SCREEN.htm"
        ReportDialog.HelpNameSpace = "..\help\clinic.chm"
        Try
            ' Shared layout first, then the overrides below. CtlAddressLabels is undocked here and
            ' moved to y=216, which only works because the shared routine ran before.
            SettingReportDialogWithStatusInformation(ReportDialog)
            With ReportDialog
                .CtlAvailableClinics.Left = 8
                .grpDateRange.Width = 400
                .CtlAddressLabels.Dock = DockStyle.None
                .CtlAddressLabels.Location = New System.Drawing.Point(8, 216)
                'Hiding the Notice Type Selection
                .CtlNoticeType1.Visible = False
                ' The notice type control is hidden but still positioned. Its selected value is
                ' read after OK, so the notice type comes from whatever that control holds.
                .CtlNoticeType1.Dock = DockStyle.None
                .CtlNoticeType1.Location = New System.Drawing.Point(8, 374)
                .CtlReportDestination.Dock = DockStyle.None
                ' The destination control sits at (1, 401); the shared routine's client height of
                ' 545 leaves room below it for the OK/Cancel panel.
                .CtlReportDestination.Location = New System.Drawing.Point(1, 401)
                .ShowAvailableClinics = True
                .Text = NonparticipationReminderNoticesDialog

                ' Only the current staff member's agency clinics are offered. The selected ids go
                ' back to the service as an array.
                .CtlAvailableClinics.LoadLocalClinics(ApplicationManager.CurrentStaffMember.Location.AgencyId)
                ' The dialog receives a flow-specific ReportFlag: 1 here, 2 for official
                ' notifications and 3 for ineligibility notices.
                .ReportFlag = 1
                .CtlAvailableClinics.TabIndex = 0
                .grpDateRange.TabIndex = 1
                .pnlStatusInformation.TabIndex = 2
                .CtlAddressLabels.TabIndex = 3
                ' Both notice type controls get tab index 4, so their relative tab order is
                ' decided by control order rather than by this value.
                .CtlNoticeType.TabIndex = 4
                .CtlNoticeType1.TabIndex = 4
                .CtlReportDestination.TabIndex = 5
            End With
            If ReportDialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                clinicId = ReportDialog.SelectedClinicIds
                ' These are set after the dialog has closed, so they affect the dialog object and
                ' not anything the user saw.
                ReportDialog.ShowNoticeType = False
                ReportDialog.CtlNoticeType.ShowReportInsteadPostCard = False
                ' nType chooses the letter layout below. If it is neither LargeEnvelope nor
                ' Postcard, no letters are produced, though labels may still print.
                nType = ReportDialog.CtlNoticeType1.getSelectedTypeId

                StateWicIdArray = clinicId.Split(CType(",", Char))

                NonParticipationRemainderNoticeListItems_origin = ServiceAgents.Instance.ParticipantServicesAgent.GetNonParticipationRemainderNoticeListItems(StateWicIdArray, ReportDialog.StartDate, ReportDialog.EndDate, ApplicationManager.CurrentStaffMember.Location.AgencyId)

                ' With no records, only the "No records found" message is shown: no labels, no
                ' letters.
                If NonParticipationRemainderNoticeListItems_origin.Count > 0 Then
                    ' Spanish recipients are those whose LanguagePreference equals "A", the same
                    ' value as the Spanish constant.
                    filters.Add(New DRALENIA.BPDS.DataAccess.Filter("LanguagePreference", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, "A"), DRALENIA.BPDS.DataAccess.ComparerType.Add)
                    NonParticipationRemainderNoticeListItems_spanish = CType(NonParticipationRemainderNoticeListItems_origin.Search(filters), WIC.Participant.NonParticipationRemainderNoticeListItems)
                    ' A new Filters object is needed because adding a second condition to the same
                    ' one would AND both language tests and match nothing.
                    filters = Nothing
                    filters = New DRALENIA.BPDS.DataAccess.Filters
                    filters.Add(New DRALENIA.BPDS.DataAccess.Filter("LanguagePreference", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, "3"), DRALENIA.BPDS.DataAccess.ComparerType.Add)
                    ' English recipients are those whose preference equals "3". Items with any
                    ' other preference fall into neither list. They still receive a label, since
                    ' labels use the full list, but no letter.
                    NonParticipationRemainderNoticeListItems_english = CType(NonParticipationRemainderNoticeListItems_origin.Search(filters), WIC.Participant.NonParticipationRemainderNoticeListItems)

                    ' Labels are printed before letters when the user asks for that, so they can
                    ' be matched to the letters that follow.
                    If ReportDialog.CtlAddressLabels.GenerateLabelsFirst Then
                        Dim Cdlabels As WIC.Participant.CertificationDueDetailLabelListItems
                        Dim Cdlabel As WIC.Participant.CertificationDueDetailLabelItem
                        Dim i As Integer
                        Dim startingPoint As Integer

                        Cdlabels = New WIC.Participant.CertificationDueDetailLabelListItems
                        ' Every fetched item becomes one label, so one household with several
                        ' participants gets several labels.
                        For Each nlistitem In NonParticipationRemainderNoticeListItems_origin
                            Cdlabel = New WIC.Participant.CertificationDueDetailLabelItem
                            Cdlabel.StateWicId = nlistitem.StateWicId
                            Cdlabel.FirstName = nlistitem.FirstName
                            Cdlabel.MiddleName = nlistitem.MiddleInitial
                            Cdlabel.LastName = nlistitem.LastName
                            Cdlabel.HouseHoldAddress = nlistitem.Address
                            Cdlabel.HouseHoldCity = nlistitem.City
                            Cdlabel.HouseholdState = nlistitem.State
                            Cdlabel.HouseholdZip = nlistitem.Zip
                            Cdlabels.Add(Cdlabel)
                        Next
                        ' Blank labels are added at the front so printing starts at the chosen
                        ' position on a partly used sheet. For position 4, startingPoint becomes 3
                        ' and the loop below inserts three blanks, so the first real label lands
                        ' in slot 4. Positions 1 and 0 insert none.
                        If ReportDialog.CtlAddressLabels.StartingLabelPosition > 0 Then
                            startingPoint = ReportDialog.CtlAddressLabels.StartingLabelPosition
                            If startingPoint > 1 Then
                                startingPoint = startingPoint - 1
                            Else
                                startingPoint = 0

                            End If

                            For i = 0 To startingPoint - 1
                                Cdlabel = New WIC.Participant.CertificationDueDetailLabelItem
                                Cdlabel.StateWicId = ""
                                Cdlabel.HouseHoldAddress = ""
                                Cdlabel.HouseHoldCity = ""
                                Cdlabel.HouseholdState = ""
                                Cdlabel.HouseholdZip = ""
                                Cdlabel.LastName = ""
                                Cdlabel.MiddleName = ""
                                Cdlabel.FirstName = ""
                                ' Each blank is inserted at index 0 so that all blanks come before
                                ' the real labels; appending would put them at the end.
                                Cdlabels.Insert(0, Cdlabel)
                            Next
                        End If
                        ' LabelType is compared as a string. Only the three Avery values listed
                        ' print; any other value skips label printing without a message.
                        If ReportDialog.CtlAddressLabels.LabelType = "Avery5160" Then
                            WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New CertificationDueDetailLabelReportDefinition(Cdlabels, WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery5160), PrinterType.AddressLabelPrinter, 1, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.Single)
                        ElseIf ReportDialog.CtlAddressLabels.LabelType = "Avery5163" Then
                            WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New CertificationDueDetailLabelReportDefinition(Cdlabels, WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery5163), PrinterType.AddressLabelPrinter, 1, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.Single)
                        ElseIf ReportDialog.CtlAddressLabels.LabelType = "Avery4013" Then
                            WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New CertificationDueDetailLabelReportDefinition(Cdlabels, WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery4013), PrinterType.AddressLabelPrinter, 1, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.Single)
                        End If
                        Cdlabels = Nothing

                        ' Shows a resource message so the operator can swap paper before letters
                        ' print. It runs only when labels were generated.
                        If ReportDialog.CtlAddressLabels.PauseAfterPrintingLabels Then
                            MsgBox(mResourceManager.GetString(10551), MsgBoxStyle.OkOnly, NonparticipationReminderNoticesDialog)
                        End If

                    End If
                    ' Large-envelope and postcard branches build the same single parameter and
                    ' differ only in notice type and orientation. In each branch the English
                    ' letters go first, then the Spanish ones, and each list is sent only if it
                    ' has items.
                    If nType = WIC.Windows.Common.NoticeTypeEnumType.LargeEnvelope Then
                        reportParameters = CType(Array.CreateInstance(parameter.GetType(), 1), WIC.Reporting.ReportParameter())
                        reportParameters.SetValue(New WIC.Reporting.ReportParameter, 0)
                        reportParameters(0).Name = "parReportName"
                        reportParameters(0).Value = "SpecialFormula"

                        If ReportDialog.ReportDestination = WIC.Reporting.OutputDestination.Printer Then

                            If NonParticipationRemainderNoticeListItems_english.Count > 0 Then
                                ' The last constructor argument marks the Spanish run: False for
                                ' the English list and True for the Spanish list.
                                WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New NonParticipationReminderLetterReportDefinition(NonParticipationRemainderNoticeListItems_english, reportParameters, WIC.Windows.Common.NoticeTypeEnumType.LargeEnvelope, False), PrinterType.LaserPrinter, 1, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.Single)
                            End If
                            If NonParticipationRemainderNoticeListItems_spanish.Count > 0 Then
                                WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New NonParticipationReminderLetterReportDefinition(NonParticipationRemainderNoticeListItems_spanish, reportParameters, WIC.Windows.Common.NoticeTypeEnumType.LargeEnvelope, True), PrinterType.LaserPrinter, 1, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.Single)
                            End If
                        ElseIf ReportDialog.ReportDestination = WIC.Reporting.OutputDestination.File Then
                            If NonParticipationRemainderNoticeListItems_english.Count > 0 Then
                                ' File output is always PDF, and passing Nothing for the path
                                ' leaves the location choice to the report manager.
                                WIC.Windows.Reporting.ReportManager.SendReportToFile(New NonParticipationReminderLetterReportDefinition(NonParticipationRemainderNoticeListItems_english, reportParameters, WIC.Windows.Common.NoticeTypeEnumType.LargeEnvelope, False), WIC.Reporting.OutputFileFormat.PDF, Nothing)
                            End If
                            If NonParticipationRemainderNoticeListItems_spanish.Count > 0 Then
                                WIC.Windows.Reporting.ReportManager.SendReportToFile(New NonParticipationReminderLetterReportDefinition(NonParticipationRemainderNoticeListItems_spanish, reportParameters, WIC.Windows.Common.NoticeTypeEnumType.LargeEnvelope, True), WIC.Reporting.OutputFileFormat.PDF, Nothing)
                            End If
                        ElseIf ReportDialog.ReportDestination = WIC.Reporting.OutputDestination.Screen Then
                            If NonParticipationRemainderNoticeListItems_english.Count > 0 Then
                                ' Screen previews use landscape for both notice types, while
                                ' large-envelope printing uses portrait.
                                WIC.Windows.Reporting.ReportManager.SendReportToViewer(New NonParticipationReminderLetterReportDefinition(NonParticipationRemainderNoticeListItems_english, reportParameters, WIC.Windows.Common.NoticeTypeEnumType.LargeEnvelope, False), PrinterType.LaserPrinter, 1, WIC.Reporting.PaperOrientation.Landscape, False)
                            End If
                            If NonParticipationRemainderNoticeListItems_spanish.Count > 0 Then
                                WIC.Windows.Reporting.ReportManager.SendReportToViewer(New NonParticipationReminderLetterReportDefinition(NonParticipationRemainderNoticeListItems_spanish, reportParameters, WIC.Windows.Common.NoticeTypeEnumType.LargeEnvelope, True), PrinterType.LaserPrinter, 1, WIC.Reporting.PaperOrientation.Landscape, False)
                            End If
                        End If
                    ElseIf nType = WIC.Windows.Common.NoticeTypeEnumType.Postcard Then
                        reportParameters = CType(Array.CreateInstance(parameter.GetType(), 1), WIC.Reporting.ReportParameter())
                        reportParameters.SetValue(New WIC.Reporting.ReportParameter, 0)
                        reportParameters(0).Name = "parReportName"
                        reportParameters(0).Value = "SpecialFormula"

                        If ReportDialog.ReportDestination = WIC.Reporting.OutputDestination.Printer Then

                            If NonParticipationRemainderNoticeListItems_english.Count > 0 Then
                                ' Postcards print landscape, unlike large-envelope letters, which
                                ' print portrait.
                                WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New NonParticipationReminderLetterReportDefinition(NonParticipationRemainderNoticeListItems_english, reportParameters, WIC.Windows.Common.NoticeTypeEnumType.Postcard, False), PrinterType.LaserPrinter, 1, WIC.Reporting.PaperOrientation.Landscape, WIC.Reporting.DuplexSetting.Single)
                            End If
                            If NonParticipationRemainderNoticeListItems_spanish.Count > 0 Then
                                WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New NonParticipationReminderLetterReportDefinition(NonParticipationRemainderNoticeListItems_spanish, reportParameters, WIC.Windows.Common.NoticeTypeEnumType.Postcard, True), PrinterType.LaserPrinter, 1, WIC.Reporting.PaperOrientation.Landscape, WIC.Reporting.DuplexSetting.Single)
                            End If
                        ElseIf ReportDialog.ReportDestination = WIC.Reporting.OutputDestination.File Then
                            If NonParticipationRemainderNoticeListItems_english.Count > 0 Then
                                WIC.Windows.Reporting.ReportManager.SendReportToFile(New NonParticipationReminderLetterReportDefinition(NonParticipationRemainderNoticeListItems_english, reportParameters, WIC.Windows.Common.NoticeTypeEnumType.Postcard, False), WIC.Reporting.OutputFileFormat.PDF, Nothing)
                            End If
                            If NonParticipationRemainderNoticeListItems_spanish.Count > 0 Then
                                WIC.Windows.Reporting.ReportManager.SendReportToFile(New NonParticipationReminderLetterReportDefinition(NonParticipationRemainderNoticeListItems_spanish, reportParameters, WIC.Windows.Common.NoticeTypeEnumType.Postcard, True), WIC.Reporting.OutputFileFormat.PDF, Nothing)
                            End If
                        ElseIf ReportDialog.ReportDestination = WIC.Reporting.OutputDestination.Screen Then
                            If NonParticipationRemainderNoticeListItems_english.Count > 0 Then
                                WIC.Windows.Reporting.ReportManager.SendReportToViewer(New NonParticipationReminderLetterReportDefinition(NonParticipationRemainderNoticeListItems_english, reportParameters, WIC.Windows.Common.NoticeTypeEnumType.Postcard, False), PrinterType.LaserPrinter, 1, WIC.Reporting.PaperOrientation.Landscape, False)
                            End If
                            If NonParticipationRemainderNoticeListItems_spanish.Count > 0 Then
                                WIC.Windows.Reporting.ReportManager.SendReportToViewer(New NonParticipationReminderLetterReportDefinition(NonParticipationRemainderNoticeListItems_spanish, reportParameters, WIC.Windows.Common.NoticeTypeEnumType.Postcard, True), PrinterType.LaserPrinter, 1, WIC.Reporting.PaperOrientation.Landscape, False)
                            End If
                        End If

                    End If
                Else
                    ' Shown only when the service returned zero items; a cancelled dialog skips
                    ' this.
                    MsgBox("No records found.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, NonparticipationReminderNoticesDialog)
                End If

            End If
            ' Clearing runs only on the normal path. After an exception the Catch skips these
            ' lines, and only parameter is cleared in Finally.
            NonParticipationRemainderNoticeListItems_spanish = Nothing
            NonParticipationRemainderNoticeListItems_english = Nothing
            filters = Nothing
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            parameter = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the profile of the currently authenticated user and appends "LastName FirstName" to
    ''' mStaffMemberName. Errors are rethrown to the caller.
    ''' </summary>
    Private Sub GetStaffMember()
        Dim au As WIC.Shared.Security.AuthenticationManager = New WIC.Shared.Security.AuthenticationManager
        Try
            UserProfile = ServiceAgents.Instance.SystemServicesAgent.GetUserProfile(au.CurrentUser.UserId)
            mStaffMemberName.Append(UserProfile.LastName)
            mStaffMemberName.Append(" ")
            mStaffMemberName.Append(UserProfile.FirstName)
        Catch ex As Exception
            Throw ex
        End Try
        au = Nothing
    End Sub

    ''' <summary>
    ''' Fills the selection list from reference data. For each document kind, it searches the
    ''' dictionary rows for Category "DOCUMENTS" with an ExternalID equal to that kind's enum value.
    ''' The item is added only when exactly one row matches and that row is active, so a missing
    ''' row, duplicate rows or an inactive row each hide the document. The list is then sorted.
    ''' </summary>
    Private Sub AddItemsToReportList()
        Dim imlReportSelection As New ImageList
        Try
            ' The image list holds a single image, which is why every item below uses ImageIndex
            ' 0.
            imlReportSelection.Images.Add(mResourceManager.GetImage(34))
            lstReportSelection.LargeImageList = imlReportSelection
            lstReportSelection.SmallImageList = imlReportSelection

            Dim units As WIC.Utilities.ReferenceDictionaryItems
            Dim filteredclinics As WIC.Utilities.ReferenceDictionaryItems
            Dim filters As DRALENIA.BPDS.DataAccess.Filters
            Dim ItemCount As Integer
            Dim xmlsrt As String

            Dim translator As DRALENIA.BPDS.DataAccess.Translator
            units = New WIC.Utilities.ReferenceDictionaryItems
            ' The whole reference dictionary is fetched as XML once and translated into units.
            ' Each document check below then only searches this local collection.
            xmlsrt = WIC.ServiceAgents.ServiceInstance.SystemServices.GetReferenceDictionaryItems()
            translator = New DRALENIA.BPDS.DataAccess.Translator
            translator.fromXML(xmlsrt, units)
            filteredclinics = New WIC.Utilities.ReferenceDictionaryItems

            filters = New DRALENIA.BPDS.DataAccess.Filters
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("Category", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, "DOCUMENTS"), DRALENIA.BPDS.DataAccess.ComparerType.Add)
            ' The enum value is passed as the ExternalID to compare. Both conditions are joined
            ' with ComparerType.Add, so a row must match both.
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ExternalID", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, DocumentID.QueuedAppointmentNotices), DRALENIA.BPDS.DataAccess.ComparerType.Add)
            filteredclinics = units.Search(filters)

            ItemCount = 0

            ' AndAlso makes sure Item(0) is read only when exactly one row was found.
            If filteredclinics.Count = 1 AndAlso filteredclinics.Item(0).IsActive Then
                lstReportSelection.Items.Add(QueuedAppointmentNoticesItemText)
                ' Items.Add appends, so before the Sort at the end ItemCount equals the index of
                ' the item just added. That lets the image and subitem be set on the right row.
                lstReportSelection.Items(ItemCount).ImageIndex = 0
                lstReportSelection.Items(ItemCount).SubItems.Add(QueuedAppointmentNoticesSubItemText)
                ItemCount = ItemCount + 1
            End If

            ' Each check builds a new Filters object; reusing the previous one would keep the
            ' earlier ExternalID condition as well.
            filters = New DRALENIA.BPDS.DataAccess.Filters
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("Category", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, "DOCUMENTS"), DRALENIA.BPDS.DataAccess.ComparerType.Add)
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ExternalID", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, DocumentID.MissedAppointmentNotices), DRALENIA.BPDS.DataAccess.ComparerType.Add)
            filteredclinics = units.Search(filters)

            If filteredclinics.Count = 1 AndAlso filteredclinics.Item(0).IsActive Then
                lstReportSelection.Items.Add(MissedAppointmentNoticesItemText)
                lstReportSelection.Items(ItemCount).ImageIndex = 0
                lstReportSelection.Items(ItemCount).SubItems.Add(MissedAppointmentNoticesSubItemText)
                ItemCount = ItemCount + 1
            End If

            filters = New DRALENIA.BPDS.DataAccess.Filters
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("Category", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, "DOCUMENTS"), DRALENIA.BPDS.DataAccess.ComparerType.Add)
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ExternalID", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, DocumentID.NonParticipationReminderNotices), DRALENIA.BPDS.DataAccess.ComparerType.Add)
            filteredclinics = units.Search(filters)

            If filteredclinics.Count = 1 AndAlso filteredclinics.Item(0).IsActive Then
                lstReportSelection.Items.Add(NonParticipationReminderNoticesItemText)
                lstReportSelection.Items(ItemCount).ImageIndex = 0
                lstReportSelection.Items(ItemCount).SubItems.Add(NonParticipationReminderNoticesSubItemText)
                ItemCount = ItemCount + 1
            End If

            filters = New DRALENIA.BPDS.DataAccess.Filters
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("Category", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, "DOCUMENTS"), DRALENIA.BPDS.DataAccess.ComparerType.Add)
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ExternalID", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, DocumentID.PendingTerminationNotices), DRALENIA.BPDS.DataAccess.ComparerType.Add)
            filteredclinics = units.Search(filters)

            If filteredclinics.Count = 1 AndAlso filteredclinics.Item(0).IsActive Then
                lstReportSelection.Items.Add(PendingTerminationNoticesItemText)
                lstReportSelection.Items(ItemCount).ImageIndex = 0
                lstReportSelection.Items(ItemCount).SubItems.Add(PendingTerminationNoticesSubItemText)
                ItemCount = ItemCount + 1
            End If

            filters = New DRALENIA.BPDS.DataAccess.Filters
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("Category", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, "DOCUMENTS"), DRALENIA.BPDS.DataAccess.ComparerType.Add)
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ExternalID", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, DocumentID.QueuedIneligibilityNotices), DRALENIA.BPDS.DataAccess.ComparerType.Add)
            filteredclinics = units.Search(filters)

            If filteredclinics.Count = 1 AndAlso filteredclinics.Item(0).IsActive Then
                lstReportSelection.Items.Add(QueuedIneligibilityNoticesItemText)
                lstReportSelection.Items(ItemCount).ImageIndex = 0
                lstReportSelection.Items(ItemCount).SubItems.Add(QueuedIneligibilityNoticesSubItemText)
                ItemCount = ItemCount + 1
            End If

            filters = New DRALENIA.BPDS.DataAccess.Filters
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("Category", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, "DOCUMENTS"), DRALENIA.BPDS.DataAccess.ComparerType.Add)
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ExternalID", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, DocumentID.MultipurposeAffidavit), DRALENIA.BPDS.DataAccess.ComparerType.Add)
            filteredclinics = units.Search(filters)

            If filteredclinics.Count = 1 AndAlso filteredclinics.Item(0).IsActive Then
                lstReportSelection.Items.Add(MultipurposeAffidavitItemText)
                lstReportSelection.Items(ItemCount).ImageIndex = 0
                lstReportSelection.Items(ItemCount).SubItems.Add(MultipurposeAffidavitSubItemText)
                ItemCount = ItemCount + 1
            End If

            filters = New DRALENIA.BPDS.DataAccess.Filters
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("Category", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, "DOCUMENTS"), DRALENIA.BPDS.DataAccess.ComparerType.Add)
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ExternalID", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, DocumentID.AlternateAuthorizedRepForm), DRALENIA.BPDS.DataAccess.ComparerType.Add)
            filteredclinics = units.Search(filters)

            If filteredclinics.Count = 1 AndAlso filteredclinics.Item(0).IsActive Then
                lstReportSelection.Items.Add(AlternateAuthorizedRepFormItemText)
                lstReportSelection.Items(ItemCount).ImageIndex = 0
                lstReportSelection.Items(ItemCount).SubItems.Add(AlternateAuthorizedRepFormSubItemText)
                ItemCount = ItemCount + 1
            End If

            filters = New DRALENIA.BPDS.DataAccess.Filters
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("Category", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, "DOCUMENTS"), DRALENIA.BPDS.DataAccess.ComparerType.Add)
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ExternalID", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, DocumentID.ProxyForm), DRALENIA.BPDS.DataAccess.ComparerType.Add)
            filteredclinics = units.Search(filters)

            If filteredclinics.Count = 1 AndAlso filteredclinics.Item(0).IsActive Then
                lstReportSelection.Items.Add(ProxyFormItemText)
                lstReportSelection.Items(ItemCount).ImageIndex = 0
                lstReportSelection.Items(ItemCount).SubItems.Add(ProxyFormSubItemText)
                ItemCount = ItemCount + 1
            End If

            filters = New DRALENIA.BPDS.DataAccess.Filters
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("Category", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, "DOCUMENTS"), DRALENIA.BPDS.DataAccess.ComparerType.Add)
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ExternalID", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, DocumentID.PrescriptionFormulaRequest), DRALENIA.BPDS.DataAccess.ComparerType.Add)
            filteredclinics = units.Search(filters)

            If filteredclinics.Count = 1 AndAlso filteredclinics.Item(0).IsActive Then
                lstReportSelection.Items.Add(PrescriptionFormulaRequestItemText)
                lstReportSelection.Items(ItemCount).ImageIndex = 0
                lstReportSelection.Items(ItemCount).SubItems.Add(PrescriptionFormulaRequestSubItemText)
                ItemCount = ItemCount + 1
            End If

            ' The breast pump release must pass both a business rule from the local cache and the
            ' usual dictionary check. When the rule is off, the dictionary is not searched for it.
            If LocalCache.BusinessRules.GetPrintBreastpumpRelease Then
                filters = New DRALENIA.BPDS.DataAccess.Filters
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("Category", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, "DOCUMENTS"), DRALENIA.BPDS.DataAccess.ComparerType.Add)
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ExternalID", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, DocumentID.BreastpumpLiabilityRelease), DRALENIA.BPDS.DataAccess.ComparerType.Add)
                filteredclinics = units.Search(filters)

                If filteredclinics.Count = 1 AndAlso filteredclinics.Item(0).IsActive Then
                    lstReportSelection.Items.Add(BreastpumpLiabilityReleaseItemText)
                    lstReportSelection.Items(ItemCount).ImageIndex = 0
                    lstReportSelection.Items(ItemCount).SubItems.Add(BreastpumpLiabilityReleaseSubItemText)
                    ItemCount = ItemCount + 1
                End If
            End If

            ' Sorting by column 0 happens only after all items are added. The ItemCount indexes
            ' used above are valid only in insertion order.
            lstReportSelection.ListViewItemSorter = New WIC.Windows.Common.ListViewItemComparer(0)
            lstReportSelection.Sort()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' Only the local reference is cleared. The list view still holds the image list
            ' through LargeImageList and SmallImageList.
            imlReportSelection = Nothing
        End Try
    End Sub

    ' Grab the id of the service site and replace it with the name of the service site
    Private Function GetServiceSiteName(ByVal id As String) As String
        ' Resolves a service site id to its name for the official notification letters. Every call
        ' reloads the full service site table from the local cache before filtering, so the cost
        ' grows with the number of notices processed.
        Dim LocalReferenceData As WIC.LocalCache.LocalReferenceData = New WIC.LocalCache.LocalReferenceData
        Dim Sites As WIC.Utilities.ServiceSites = New WIC.Utilities.ServiceSites
        Dim testFilters As DRALENIA.BPDS.DataAccess.Filters

        Try
            LocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.MstServiceSite, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings, Sites, Nothing, False)
            ' An empty id returns Nothing without any filtering, and that Nothing becomes the
            ' item's ServiceSiteName.
            If id <> String.Empty Then
                testFilters = New DRALENIA.BPDS.DataAccess.Filters
                testFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("ServiceSiteId", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, id), DRALENIA.BPDS.DataAccess.ComparerType.Add)
                Sites = Sites.Search(testFilters)
                testFilters = Nothing

                ' Returns the name of the first site whose ServiceSiteId equals id.
                Return Sites(0).Name
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Official notification flow. It fetches pending-termination items for the chosen clinics and
    ''' dates and fills in the agency name, phone and site name. It optionally prints labels on the
    ''' label printer. It then prints mail-merged letters, Spanish first and then the rest, and
    ''' after each group saves a health note per participant with the termination date and reason.
    ''' </summary>
    Private Sub GeneratePendingTerminationNoticeReport()
        Dim parameter As WIC.Reporting.ReportParameter = New WIC.Reporting.ReportParameter
        Dim reportParameters As WIC.Reporting.ReportParameter()
        Dim StateWicIdArray As String()
        Dim clinicId As String
        Try
            ReportDialog = New WIC.Windows.Common.frmReportDialogWithStatusInformation
            ReportDialog.HelpProvider = "Clinic\Generate_Pending_Termination_Notices_SCREEN.htm"
            ReportDialog.HelpNameSpace = "..\help\clinic.chm"

            SettingReportDialogWithStatusInformation(ReportDialog)
            With ReportDialog
                .grpDateRange.Width = 400
                .CtlAddressLabels.Dock = DockStyle.None
                .CtlAddressLabels.Location = New System.Drawing.Point(8, 190)
                .CtlNoticeType1.Visible = True
                .CtlNoticeType1.Dock = DockStyle.None
                .CtlNoticeType1.Location = New System.Drawing.Point(8, 374)
                .CtlReportDestination.Dock = DockStyle.None
                ' This control is moved to y=420 and then hidden, because this flow always prints
                ' through the merge engine to the default laser printer rather than to a chosen
                ' destination.
                .CtlReportDestination.Location = New System.Drawing.Point(1, 420)
                .CtlReportDestination.Visible = False ' there are two print button outs, don't need this one
                .ShowAvailableClinics = True
                .Text = PendingTerminationNoticesDialog

                .CtlAvailableClinics.LoadLocalClinics(ApplicationManager.CurrentStaffMember.Location.AgencyId)
                ' The flow-specific value is 2; it lets the shared dialog tell this flow apart
                ' from the other two.
                .ReportFlag = 2
                .CtlAvailableClinics.TabIndex = 0
                .grpDateRange.TabIndex = 1
                .pnlStatusInformation.TabIndex = 2
                .CtlAddressLabels.TabIndex = 3
                .CtlNoticeType.TabIndex = 4
                .CtlNoticeType1.TabIndex = 4
                .CtlReportDestination.TabIndex = 5
            End With

            Dim nType As WIC.Windows.Common.NoticeTypeEnumType
            If ReportDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                clinicId = ReportDialog.SelectedClinicIds
                nType = ReportDialog.CtlNoticeType1.getSelectedTypeId

                StateWicIdArray = clinicId.Split(CType(",", Char))
                Dim result As WIC.Participant.PendingTerminationNoticeListItems
                ' Unlike the non-participation flow, an empty result shows no message. Label
                ' printing and the printing steps below still run, but each letter group is
                ' skipped because its count is zero.
                result = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetPendingTerminationNoticeListItems(StateWicIdArray, ReportDialog.StartDate, ReportDialog.EndDate, ApplicationManager.CurrentStaffMember.Location.AgencyId)
                For Each l As WIC.Participant.PendingTerminationNoticeListItem In result
                    With l
                        ' Keeps only the text after the first hyphen, trimmed. For "12 - North
                        ' County", IndexOf gives 3, so Right takes the last 17 - 4 = 13
                        ' characters, " North County", and Trim gives "North County". With no
                        ' hyphen, IndexOf is -1, so the whole name is kept and trimmed.
                        .AgencyName = Microsoft.VisualBasic.Right(l.AgencyName, Microsoft.VisualBasic.Len(l.AgencyName) - (l.AgencyName.IndexOf("-") + 1)).Trim
                        .AgencyTelephone = WIC.Common.Utilities.FormatTelePhone(l.AgencyTelephone)
                        ' Calls GetServiceSiteName once per item, each time reloading the site
                        ' table. An empty ServiceSiteId gives Nothing.
                        .ServiceSiteName = GetServiceSiteName(l.ServiceSiteId)
                    End With
                Next

                ' Generate the labels
                reportParameters = CType(Array.CreateInstance(parameter.GetType(), 1), WIC.Reporting.ReportParameter())
                ' A single parameter with a one-space value. It is built here but not passed to
                ' either letter run below.
                reportParameters.SetValue(New WIC.Reporting.ReportParameter, 0)
                reportParameters(0).Name = "parReportName"
                reportParameters(0).Value = " "

                If ReportDialog.CtlAddressLabels.GenerateLabelsFirst Then

                    Dim noticeListItems As WIC.Participant.WaitingListActivationListItems
                    Dim noticeListItem As WIC.Participant.WaitingListActivationListItem
                    Dim i As Integer

                    noticeListItems = New WIC.Participant.WaitingListActivationListItems
                    For Each nlistitem As WIC.Participant.PendingTerminationNoticeListItem In result

                        noticeListItem = New WIC.Participant.WaitingListActivationListItem
                        ' Concatenating with String.Empty turns a Nothing field into "", so the
                        ' label definition receives strings for every field.
                        noticeListItem.StateWicId = String.Empty & nlistitem.StateWicId
                        noticeListItem.FirstName = String.Empty & nlistitem.FirstName
                        noticeListItem.MiddleInitial = String.Empty & nlistitem.MiddleInitial
                        noticeListItem.LastName = String.Empty & nlistitem.LastName
                        noticeListItem.HouseholdAddress = String.Empty & nlistitem.Address
                        noticeListItem.HouseholdCity = String.Empty & nlistitem.City
                        noticeListItem.HouseholdState = String.Empty & nlistitem.State
                        noticeListItem.HouseholdZip = String.Empty & nlistitem.Zip
                        noticeListItems.Add(noticeListItem)
                    Next

                    ' Any positive position inserts position minus 1 blank labels at the front.
                    ' For position 4 the loop runs i = 1 to 3, three blanks, and position 1 runs
                    ' no iterations. That matches the count the other two flows produce by a
                    ' different route.
                    If ReportDialog.CtlAddressLabels.StartingLabelPosition > 0 Then
                        Dim startingPoint As Integer
                        startingPoint = ReportDialog.CtlAddressLabels.StartingLabelPosition

                        For i = 1 To startingPoint - 1
                            noticeListItem = New WIC.Participant.WaitingListActivationListItem
                            noticeListItem.StateWicId = ""
                            noticeListItem.HouseholdAddress = ""
                            noticeListItem.HouseholdCity = ""
                            noticeListItem.HouseholdState = ""
                            noticeListItem.HouseholdZip = ""
                            noticeListItem.LastName = ""
                            noticeListItem.MiddleInitial = ""
                            noticeListItem.FirstName = ""
                            noticeListItems.Insert(0, noticeListItem)
                        Next

                    End If

                    Dim distinctlistitems As WIC.Participant.PendingTerminationNoticeListItems
                    distinctlistitems = New WIC.Participant.PendingTerminationNoticeListItems
                    Dim distinctFilters As DRALENIA.BPDS.DataAccess.Filters
                    ' Collects the first item seen for each HouseholdId; later items with an id
                    ' already present are skipped. Contains is given a filter, not an item, so the
                    ' test is by HouseholdId alone.
                    For Each nlistitem As WIC.Participant.PendingTerminationNoticeListItem In result
                        distinctFilters = New DRALENIA.BPDS.DataAccess.Filters
                        distinctFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("HouseholdId", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, nlistitem.HouseholdId), DRALENIA.BPDS.DataAccess.ComparerType.Add)
                        If Not distinctlistitems.Contains(distinctFilters) Then
                            distinctlistitems.Add(nlistitem)
                        End If
                        distinctFilters = Nothing
                    Next

                    Dim reportEngine As WIC.Windows.Reporting.ReportEngine = New WIC.Windows.Reporting.ReportEngine
                    Dim printSettings As New WIC.Windows.Reporting.PrintSettings

                    ' This flow prints labels through ReportEngine to the printer named in the
                    ' label control's combo box. The other flows send labels to the configured
                    ' AddressLabelPrinter through ReportManager.
                    printSettings.PrinterName = ReportDialog.CtlAddressLabels.cboLabelPrinters.Text
                    If ReportDialog.CtlAddressLabels.LabelType = "Avery5160" Then
                        reportEngine.CreateReport(New WaitingListNoticeDocumentAddressLabelsReportDefinition(noticeListItems, WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery5160), printSettings)
                    ElseIf ReportDialog.CtlAddressLabels.LabelType = "Avery5163" Then
                        reportEngine.CreateReport(New WaitingListNoticeDocumentAddressLabelsReportDefinition(noticeListItems, WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery5163), printSettings)
                    ElseIf ReportDialog.CtlAddressLabels.LabelType = "Avery4013" Then
                        reportEngine.CreateReport(New WaitingListNoticeDocumentAddressLabelsReportDefinition(noticeListItems, WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery4013), printSettings)
                    End If

                    reportEngine = Nothing
                    printSettings = Nothing
                    noticeListItems = Nothing

                End If
                ' This check sits outside the GenerateLabelsFirst block, so the pause message can
                ' appear even when no labels were printed.
                If ReportDialog.CtlAddressLabels.PauseAfterPrintingLabels Then
                    MsgBox(mResourceManager.GetString(10534), MsgBoxStyle.OkOnly, PendingTerminationNoticesDialog)
                End If

                Dim printerName As String = String.Empty
                Dim ps As WIC.Shared.Settings.PrinterSetting = New WIC.Shared.Settings.PrinterSetting
                ' A workstation without a default laser printer setting stops the flow here,
                ' before any letter is printed. The exception is reported by this method's Catch.
                ps = WIC.Windows.Common.frmDefaultPrinters.GetReportPrinterName(WIC.Shared.Settings.PrinterType.LaserPrinter)
                If (ps Is Nothing) Then
                    Throw New ApplicationException("No printer has been specified for this workstation.")
                End If
                printerName = ps.PrinterName
                ' The tray kind comes from the same laser printer setting and is given to both
                ' merge runs.
                Dim printerTrayId As Integer = WIC.Windows.Common.frmDefaultPrinters.GetReportTrayKind(WIC.Shared.Settings.PrinterType.LaserPrinter)
                Dim authenticationManager As WIC.Shared.Security.AuthenticationManager = New WIC.Shared.Security.AuthenticationManager

                Dim filters As DRALENIA.BPDS.DataAccess.Filters
                Dim spanishOfficalNotifications As WIC.Participant.PendingTerminationNoticeListItems

                filters = New DRALENIA.BPDS.DataAccess.Filters
                ' Spanish letters go to items whose WantsSpanishLetters is True; the rest are
                ' handled after this group.
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("WantsSpanishLetters", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, True), DRALENIA.BPDS.DataAccess.ComparerType.Add)
                spanishOfficalNotifications = result.Search(filters)

                If spanishOfficalNotifications.Count > 0 Then

                    Dim officalNotificationMergeReport As WIC.Participant.OfficalNotificationMergeReport = New WIC.Participant.OfficalNotificationMergeReport(spanishOfficalNotifications)
                    ' Postcard layout is chosen when the notice type is Postcard; any other
                    ' selection prints letters.
                    officalNotificationMergeReport.IsPostcard = (nType = WIC.Windows.Common.NoticeTypeEnumType.Postcard)
                    officalNotificationMergeReport.IsSpanish = True
                    ' Merge output is written under Application.StartupPath; PrintLetter then
                    ' sends it to the chosen printer and tray.
                    officalNotificationMergeReport.PrintLetter(printerName, printerTrayId, Application.StartupPath)

                    Dim healthNote As WIC.Participant.HealthNote
                    For Each p As WIC.Participant.PendingTerminationNoticeListItem In spanishOfficalNotifications
                        ' The merge report supplies a health note for each participant and the
                        ' current user. That note's text is extended, not replaced.
                        healthNote = officalNotificationMergeReport.GetHealthNote(p.StateWicId, authenticationManager.CurrentUser.UserId)
                        Dim sbToolTipNoteText As StringBuilder = New StringBuilder(healthNote.Text)
                        sbToolTipNoteText.Append(ControlChars.NewLine).Append(ControlChars.NewLine)
                        ' The note gets the existing text, a blank line, "Termination Date: " with
                        ' the date as two-digit month, two-digit day and four-digit year separated
                        ' by slashes, another blank line, then "Termination Reason: " and the
                        ' reason.
                        sbToolTipNoteText.Append("Termination Date: ").Append(p.PendingTerminationDate.ToString("MM/dd/yyyy")).Append(ControlChars.NewLine).Append(ControlChars.NewLine)
                        sbToolTipNoteText.Append("Termination Reason: ").Append(p.PendingTerminationReason)
                        healthNote.Text = sbToolTipNoteText.ToString()
                        ' Each note is saved as soon as it is built. If a save fails partway,
                        ' letters for the whole group are already printed, and notes before the
                        ' failure are already saved.
                        WIC.ServiceAgents.Instance.ParticipantServicesAgent.SaveHealthNote(healthNote)
                    Next
                End If

                ' result is replaced by its non-Spanish subset, so the original list is gone after
                ' this line.
                filters = New DRALENIA.BPDS.DataAccess.Filters
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("WantsSpanishLetters", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, False), DRALENIA.BPDS.DataAccess.ComparerType.Add)
                result = result.Search(filters)

                If result.Count > 0 Then

                    ' Same steps as the Spanish group with IsSpanish False, so these two blocks
                    ' must be changed together.
                    Dim officalNotificationMergeReport As WIC.Participant.OfficalNotificationMergeReport = New WIC.Participant.OfficalNotificationMergeReport(result)
                    officalNotificationMergeReport.IsPostcard = (nType = WIC.Windows.Common.NoticeTypeEnumType.Postcard)
                    officalNotificationMergeReport.IsSpanish = False
                    officalNotificationMergeReport.PrintLetter(printerName, printerTrayId, Application.StartupPath)
                    Dim healthNote As WIC.Participant.HealthNote

                    For Each p As WIC.Participant.PendingTerminationNoticeListItem In result
                        healthNote = officalNotificationMergeReport.GetHealthNote(p.StateWicId, authenticationManager.CurrentUser.UserId)

                        Dim sbToolTipNoteText As StringBuilder = New StringBuilder(healthNote.Text)
                        sbToolTipNoteText.Append(ControlChars.NewLine).Append(ControlChars.NewLine)
                        sbToolTipNoteText.Append("Termination Date: ").Append(p.PendingTerminationDate.ToString("MM/dd/yyyy")).Append(ControlChars.NewLine).Append(ControlChars.NewLine)
                        sbToolTipNoteText.Append("Termination Reason: ").Append(p.PendingTerminationReason)
                        healthNote.Text = sbToolTipNoteText.ToString()
                        WIC.ServiceAgents.Instance.ParticipantServicesAgent.SaveHealthNote(healthNote)
                    Next

                End If


            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            parameter = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Opens the calendar module's appointment notice form in queued mode. Reschedules go to the
    ''' clinic of the current staff member's location. Errors are rethrown to the double-click
    ''' handler.
    ''' </summary>
    Private Sub GenerateQueuedAppointments()
        Dim FrmGenerateAppointmentNotice As WIC.Windows.Calendar.frmGenerateAppointmentNotice = New WIC.Windows.Calendar.frmGenerateAppointmentNotice
        Try
            FrmGenerateAppointmentNotice.AppointmentNoticeReportType = WIC.Windows.Calendar.AppointmentNoticeReportTypeEnum.Queued
            FrmGenerateAppointmentNotice.AppointmentRescheduleToClinic = ApplicationManager.CurrentStaffMember.Location.ClinicId
            FrmGenerateAppointmentNotice.ShowDialog()
        Catch ex As Exception
            Throw ex
        Finally
            ' Disposed in Finally, as in CallMissedAppointments.
            FrmGenerateAppointmentNotice.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Prints a fixed mail-merge template with no participant data. Language selection is hidden
    ''' because the template has only one language, and the copy count comes from the dialog.
    ''' </summary>
    Private Sub PrescriptionFormulaRequest()
        Dim mailMergeEngine As WIC.MailMerge.MailMergeEngine = New WIC.MailMerge.MailMergeEngine
        Dim documentGenerator As frmGenerateBlankDocuments = New frmGenerateBlankDocuments
        Try
            With documentGenerator
                .DocumentTypeDescription = PrescriptionFormulaRequestDescription
                ' The language combo and its label are disabled and hidden; this routine never
                ' reads the dialog's language code.
                .cboLanguage.Enabled = False
                .cboLanguage.Visible = False
                .lblLanguage.Visible = False
            End With

            documentGenerator.HelpNameSpace = "..\help\clinic.chm"
            documentGenerator.HelpProvider = "Clinic\Generate_prescription_formula_request_form_SCREEN.htm"

            If (documentGenerator.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                mailMergeEngine.DocumentFilename = "PrescriptionFormulaRequestReport.doc"
                ' Templates are read from a folder next to the application directory, and the
                ' merged output is written to the application directory itself.
                mailMergeEngine.TemplatePath = IO.Path.Combine(Application.StartupPath, "../Templates")
                mailMergeEngine.OutputPath = Application.StartupPath
                Dim printerName As String = String.Empty
                Dim ps As WIC.Shared.Settings.PrinterSetting = New WIC.Shared.Settings.PrinterSetting
                ps = WIC.Windows.Common.frmDefaultPrinters.GetReportPrinterName(WIC.Shared.Settings.PrinterType.LaserPrinter)
                ' Without a laser printer setting this throws before anything prints; the Catch
                ' below reports it.
                If (ps Is Nothing) Then
                    Throw New ApplicationException("No printer has been specified for this workstation.")
                End If
                mailMergeEngine.PrinterName = ps.PrinterName
                mailMergeEngine.PrinterTrayID = WIC.Windows.Common.frmDefaultPrinters.GetReportTrayKind(WIC.Shared.Settings.PrinterType.LaserPrinter)
                ' Copies come from the dialog's NumberOfCopies. The whole print job is handed to
                ' the merge engine.
                mailMergeEngine.PrintDocument(documentGenerator.NumberOfCopies)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            mailMergeEngine = Nothing
            documentGenerator = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as PrescriptionFormulaRequest with another template and description, and it also
    ''' overrides the dialog title.
    ''' </summary>
    Private Sub BreastpumpLiabilityRelease()
        Dim mailMergeEngine As WIC.MailMerge.MailMergeEngine = New WIC.MailMerge.MailMergeEngine
        Dim documentGenerator As frmGenerateBlankDocuments = New frmGenerateBlankDocuments
        Try
            With documentGenerator
                .DocumentTypeDescription = BreastpumpLiabilityReleaseDescription
                .cboLanguage.Enabled = False
                .cboLanguage.Visible = False
                .lblLanguage.Visible = False
            End With

            documentGenerator.HelpNameSpace = "..\help\clinic.chm"
            ' The help topic is the same one used by the prescription formula form.
            documentGenerator.HelpProvider = "Clinic\Generate_prescription_formula_request_form_SCREEN.htm"
            documentGenerator.Text = "Generate Document"
            If (documentGenerator.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                mailMergeEngine.DocumentFilename = "BreastpumpLiabilityRelease.doc"
                mailMergeEngine.TemplatePath = IO.Path.Combine(Application.StartupPath, "../Templates")
                mailMergeEngine.OutputPath = Application.StartupPath
                Dim printerName As String = String.Empty
                Dim ps As WIC.Shared.Settings.PrinterSetting = New WIC.Shared.Settings.PrinterSetting
                ps = WIC.Windows.Common.frmDefaultPrinters.GetReportPrinterName(WIC.Shared.Settings.PrinterType.LaserPrinter)
                If (ps Is Nothing) Then
                    Throw New ApplicationException("No printer has been specified for this workstation.")
                End If
                mailMergeEngine.PrinterName = ps.PrinterName
                mailMergeEngine.PrinterTrayID = WIC.Windows.Common.frmDefaultPrinters.GetReportTrayKind(WIC.Shared.Settings.PrinterType.LaserPrinter)
                mailMergeEngine.PrintDocument(documentGenerator.NumberOfCopies)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            mailMergeEngine = Nothing
            documentGenerator = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Queued ineligibility notice flow. It fetches notices for the selected sites and dates and
    ''' optionally prints mailing address labels. It then sends one ineligibility notice report to
    ''' screen, PDF file or laser printer. Errors are rethrown to the double-click handler rather
    ''' than reported here.
    ''' </summary>
    Private Sub ShowQueuedIneligibilityReportDialog()
        Dim parameter As New WIC.Reporting.ReportParameter
        Try
            ReportDialog = New WIC.Windows.Common.frmReportDialogWithStatusInformation
            ReportDialog.HelpProvider = "Clinic\Generate_Queued_Ineligibility_Notices_SCREEN.htm"
            ReportDialog.HelpNameSpace = "..\help\clinic.chm"
            SettingReportDialogWithStatusInformation(ReportDialog)
            With ReportDialog
                .CtlAvailableClinics.Left = 8
                .grpDateRange.Width = 400
                .CtlAddressLabels.Dock = DockStyle.None
                .CtlAddressLabels.Location = New System.Drawing.Point(8, 216)
                ' The notice type control is hidden and, unlike the non-participation flow, left
                ' docked, since this flow has only one notice layout.
                .CtlNoticeType1.Visible = False
                .CtlReportDestination.Dock = DockStyle.None
                .CtlReportDestination.Location = New System.Drawing.Point(1, 401)
                .ShowAvailableClinics = True
                .Text = IneligibilityReportDialogTitle

                .CtlAvailableClinics.LoadLocalClinics(ApplicationManager.CurrentStaffMember.Location.AgencyId)
                ' Flow value 3 for the shared dialog. This flow sets no tab index on either notice
                ' type control.
                .ReportFlag = 3
                .CtlAvailableClinics.TabIndex = 0
                .grpDateRange.TabIndex = 1
                .pnlStatusInformation.TabIndex = 2
                .CtlAddressLabels.TabIndex = 3
                .CtlReportDestination.TabIndex = 5
            End With

            If ReportDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' Set after OK, when the dialog has already closed.
                ReportDialog.ShowNoticeType = False
                ReportDialog.CtlNoticeType.ShowReportInsteadPostCard = False

                Dim clinicId As WIC.Windows.Common.NoticeTypeEnumType = ReportDialog.CtlNoticeType1.getSelectedTypeId
                Dim SiteList As String() = ReportDialog.SelectedClinicIds.Split(CType(",", Char))

                ' The same query that ReportDialog_OnRefresh runs for the count, again without an
                ' agency limit.
                Dim results As WIC.Participant.IneligibilityNotices = ServiceAgents.Instance.ParticipantServicesAgent.GetIneligibilityNoticeListItems(SiteList, ReportDialog.StartDate, ReportDialog.EndDate)

                If (results.Count = 0) Then
                    MsgBox("There are no notices queued for printing at this time.", MsgBoxStyle.OkOnly, IneligibilityReportDialogTitle)
                    ' Exit Sub still runs the Finally block, so parameter is cleared on this early
                    ' return too.
                    Exit Sub

                End If
                Dim result As WIC.Participant.IneligibilityNotice
                Dim noticeListItems As WIC.Participant.WaitingListActivationListItems
                Dim noticeListItem As WIC.Participant.WaitingListActivationListItem
                Dim Parameters As WIC.Reporting.ReportParameter()
                Dim i As Integer


                If ReportDialog.CtlAddressLabels.GenerateLabelsFirst Then

                    noticeListItems = New WIC.Participant.WaitingListActivationListItems
                    ' Labels use the mailing address fields (MailAddress, MailCity, MailState,
                    ' MailZip), not household address fields.
                    For Each result In results
                        noticeListItem = New WIC.Participant.WaitingListActivationListItem
                        With noticeListItem
                            .StateWicId = result.StateWicId
                            .FirstName = result.FirstName
                            .MiddleInitial = result.MiddleInitial
                            .LastName = result.LastName
                            .HouseholdAddress = result.MailAddress
                            .HouseholdCity = result.MailCity
                            .HouseholdState = result.MailState
                            .HouseholdZip = result.MailZip
                        End With
                        noticeListItems.Add(noticeListItem)
                    Next

                    If ReportDialog.CtlAddressLabels.StartingLabelPosition > 0 Then
                        Dim startingPoint As Integer
                        startingPoint = ReportDialog.CtlAddressLabels.StartingLabelPosition

                        ' Position p above 1 becomes p - 1 blanks, so position 3 adds two blanks
                        ' and printing starts in slot 3. Position 1 adds none.
                        If startingPoint > 1 Then
                            startingPoint = startingPoint - 1
                        Else
                            startingPoint = 0

                        End If
                        For i = 0 To startingPoint - 1
                            noticeListItem = New WIC.Participant.WaitingListActivationListItem
                            noticeListItem.StateWicId = ""
                            noticeListItem.HouseholdAddress = ""
                            noticeListItem.HouseholdCity = ""
                            noticeListItem.HouseholdState = ""
                            noticeListItem.HouseholdZip = ""
                            noticeListItem.LastName = ""
                            noticeListItem.MiddleInitial = ""
                            noticeListItem.FirstName = ""

                            noticeListItems.Insert(0, noticeListItem)
                        Next
                    End If
                    ' Unknown label types print nothing, as in the other flows.
                    If ReportDialog.CtlAddressLabels.LabelType = "Avery5160" Then
                        WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New WaitingListNoticeDocumentAddressLabelsReportDefinition(noticeListItems, WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery5160), PrinterType.AddressLabelPrinter, 1, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.Single)
                    ElseIf ReportDialog.CtlAddressLabels.LabelType = "Avery5163" Then
                        WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New WaitingListNoticeDocumentAddressLabelsReportDefinition(noticeListItems, WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery5163), PrinterType.AddressLabelPrinter, 1, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.Single)
                    ElseIf ReportDialog.CtlAddressLabels.LabelType = "Avery4013" Then
                        WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New WaitingListNoticeDocumentAddressLabelsReportDefinition(noticeListItems, WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery4013), PrinterType.AddressLabelPrinter, 1, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.Single)
                    End If

                    If ReportDialog.CtlAddressLabels.PauseAfterPrintingLabels Then
                        MsgBox(mResourceManager.GetString(10551), MsgBoxStyle.OkOnly, IneligibilityReportDialogTitle)
                    End If

                End If
                ' ReDim with upper bound 1 gives two slots, 0 and 1. Each slot is empty until a
                ' new ReportParameter is stored in it.
                ReDim Parameters(1)
                Parameters.SetValue(New WIC.Reporting.ReportParameter, 0)
                Parameters(0).Name = "StateWicProgram"
                ' StateWicProgram carries the report heading from local business rules, and
                ' ReportName is a fixed title.
                Parameters(0).Value = LocalCache.BusinessRules.GetReportHeading()
                Parameters.SetValue(New WIC.Reporting.ReportParameter, 1)
                Parameters(1).Name = "ReportName"

                Parameters(1).Value = "Notice of Ineligibility"

                Dim ReportDestination As WIC.Reporting.OutputDestination
                ReportDestination = ReportDialog.ReportDestination
                ' One report for all languages; a destination other than these three values
                ' produces no output.
                Select Case ReportDestination
                    Case WIC.Reporting.OutputDestination.Screen
                        WIC.Windows.Reporting.ReportManager.SendReportToViewer(New IneligibilityNoticeReportDefinition(results, Parameters), PrinterType.LaserPrinter, 1, WIC.Reporting.PaperOrientation.Portrait, False)
                    Case WIC.Reporting.OutputDestination.File
                        WIC.Windows.Reporting.ReportManager.SendReportToFile(New IneligibilityNoticeReportDefinition(results, Parameters), WIC.Reporting.OutputFileFormat.PDF, Nothing)
                    Case WIC.Reporting.OutputDestination.Printer
                        WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New IneligibilityNoticeReportDefinition(results, Parameters), PrinterType.LaserPrinter, 1, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.Single)
                End Select
            End If
        Catch ex As Exception
            Throw ex
        Finally
            parameter = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Builds the form when it first loads. The resource manager must exist before
    ''' AddItemsToReportList runs, because the list image is loaded from it.
    ''' </summary>
    Private Sub frmReportsSelection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        ' The help file path is relative to the application base directory, unlike the child
        ' dialogs, which get a relative "..\help\clinic.chm".
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"
        Try
            ' Initialize any global variables
            mResourceManager = New WIC.Common.ResourceManager
            ' The window title is set before the list is filled, so errors from
            ' AddItemsToReportList use it as their caption.
            Me.Text = WindowTitle
            'A report icon
            Me.Icon = mResourceManager.GetIcon(4042)

            ' Add the report types to the list
            AddItemsToReportList()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Dispatches on the caption of the first selected item. Flows that rethrow land in this Catch;
    ''' flows that report their own errors return normally.
    ''' </summary>
    Private Sub lstReportSelection_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstReportSelection.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        ' The caption is read before the Try.
        Dim whatItem As String = lstReportSelection.SelectedItems(0).Text
        Try
            ' Captions are compared exactly, so they must match the constants used when the items
            ' were added. A caption with no matching Case does nothing.
            Select Case whatItem
                Case QueuedAppointmentNoticesItemText
                    GenerateQueuedAppointments()
                Case MissedAppointmentNoticesItemText
                    CallMissedAppointments()
                Case NonParticipationReminderNoticesItemText
                    GenerateNonParticipationNoticeLetter()
                Case PendingTerminationNoticesItemText
                    GeneratePendingTerminationNoticeReport()
                Case QueuedIneligibilityNoticesItemText
                    ShowQueuedIneligibilityReportDialog()
                Case MultipurposeAffidavitItemText
                    DisplayMultipurposeAffidavitForm()
                Case AlternateAuthorizedRepFormItemText
                    DisplayAlternateAuthorizedRepresenativeForm()
                Case ProxyFormItemText
                    DisplayProxyForm()
                Case PrescriptionFormulaRequestItemText
                    PrescriptionFormulaRequest()
                Case BreastpumpLiabilityReleaseItemText
                    BreastpumpLiabilityRelease()
            End Select
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Drops the form's reference to the resource manager when the form closes.
    ''' </summary>
    Private Sub frmReportsSelection_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        If Not mResourceManager Is Nothing Then
            mResourceManager = Nothing

        End If

    End Sub

End Class
