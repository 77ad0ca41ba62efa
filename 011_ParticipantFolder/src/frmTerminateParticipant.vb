' Manually terminates a participant through a dialog: on load it fills the reason list and
' defaults the date to today, and on OK it validates the input, marks the member terminated, saves
' through the participant services agent and can print a notice. The Participant property must be
' set before the form is shown, because Verify, btnOK_Click and PrintNotice all read it.
' PrintNotice builds a single notice item from clinic, agency, household and race/ethnicity data.
' It prints the letter to the workstation's report printer and then saves a health note recording
' the date and reason. Pressing Enter on the form runs the same path as the OK button.
#Region " Imports "
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.LocalCache
Imports WIC.Participant
Imports WIC.Security
Imports WIC.Utilities
Imports WIC.Windows.Common
Imports WIC.Windows.ReportViewer
Imports WIC.Shared.Settings
Imports System.Text
#End Region

Public Class frmTerminateParticipant

#Region "  Private Constants  "

    Private Const FormTitle As String = "Manually Terminate Participant"
    ''' <summary>
    ''' Compared with the household's LanguagePreferenceCode to decide whether the printed letter is
    ''' in Spanish.
    ''' </summary>
    Private Const Spanish As String = "A"
    ''' <summary>
    ''' Compared with the character code of the pressed key in the KeyPress handler, so Enter acts
    ''' like the OK button.
    ''' </summary>
    Private Const EnterKey As String = "13"

#End Region

#Region " Private Members "
    ''' <summary>
    ''' Backing field for Participant, which btnOK_Click replaces with the object returned by
    ''' SaveParticipant.
    ''' </summary>
    Private mParticipant As Participant
#End Region

#Region " Public Properties "

    Public Property Participant() As Participant
        Get
            Return mParticipant
        End Get
        Set(ByVal Value As Participant)
            mParticipant = Value
        End Set
    End Property

#End Region

#Region " Private Methods "
    ''' <summary>
    ''' Fills in the Termination Reason combo
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadTerminationReason()
        Dim TermList As DictionaryListItems
        Try
            TermList = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.TerminationReason, False, False)
            TermList.Sort("Description", SortDirection.Ascending)
            With cboTerminationReason
                ' A new BindingContext gives the combo its own position on the list, so selecting
                ' a reason does not move any other control bound to the same list.
                .BindingContext = New BindingContext
                .DataSource = TermList
                ' ExternalID is the value btnOK_Click stores as the certification's
                ' TerminationReasonCode.
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                ' Starting with no selection forces the user to pick a reason, because Verify
                ' rejects index -1.
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            ' Rethrown so the Load handler reports it through HandleException.
            Throw ex
        Finally
            TermList = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Verifies all required fields are entered
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Verify()
        Dim ResourceMgr As New WIC.Common.ResourceManager
        Dim rules As New DRALENIA.BPDS.Rules
        Try
            rules.Clear()
            ' Clears halos from an earlier failed attempt before the checks run again.
            ClearHalo()

            If cboTerminationReason.SelectedIndex = -1 Then rules.Add(Rule.LevelTypeEnum.Major, ResourceMgr.GetString(10032D).Replace("{Control Label}", "Termination Reason"), "", "TerminationReason")
            If uccTerminationDate.Value Is DBNull.Value Then rules.Add(Rule.LevelTypeEnum.Major, ResourceMgr.GetString(10032D).Replace("{Control Label}", "TerminationDate"), "", "TerminationDate")
            ' The date range is only checked when a certification exists, because the upper bound
            ' is its EndDate. A date before today or after that EndDate fails.
            If Not uccTerminationDate.Value Is DBNull.Value And Not Participant.Certification Is Nothing Then
                If uccTerminationDate.Value < Date.Today Or uccTerminationDate.Value > Participant.Certification.EndDate Then
                    rules.Add(Rule.LevelTypeEnum.Major, ResourceMgr.GetString(10170D).Replace("{Control Label}", "TerminationDate"), "", "TerminationDate")
                End If
            End If
        Catch ex As Exception
            ' Unexpected errors become rules too, so the caller always receives one
            ' FormVerificationException.
            rules.Add(Rule.LevelTypeEnum.Major, ex.Message, "", "")
        Finally
            ' Throwing from Finally makes btnOK_Click stop before any participant field changes
            ' whenever at least one rule was collected.
            If rules.Count > 0 Then
                Throw New FormVerificationException(rules)
            End If
            ResourceMgr = Nothing
            rules = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Prints the official notice
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PrintNotice()
        Dim TermNoticeListItems As New TerminationNoticeListItems
        Dim TermNoticeListItem As New WIC.Participant.TerminationNoticeListItem
        Dim PrinterName As String
        Dim Auth As WIC.Shared.Security.AuthenticationManager
        Dim RefData As LocalReferenceData
        Dim Filters As Filters
        Dim Agencies As Agencies
        Dim Clinics As Clinics
        Dim RaceListItems As WIC.Common.RaceEthnicityListItems
        Dim PrinterSetting As PrinterSetting
        Dim BinNumber As Integer
        Dim Report As OfficalNotificationMergeReport
        Dim HealthNote As HealthNote
        Dim builder As StringBuilder
        With TermNoticeListItem
            RefData = New LocalReferenceData
            Filters = New Filters
            Agencies = New Agencies
            Clinics = New Clinics

            Filters.Add(New Filter("AgencyId", OperatorType.Equal, Participant.Member.AgencyId), ComparerType.[And])
            RefData.GetData(LocalReferenceData.TableEnum.Agencies, WIC.Utilities.Mapping.AgencyMapping.GetMappings(), Agencies, Filters, False)

            ' The same Filters object is reused, so the clinic lookup matches both AgencyId and
            ' ServiceSiteId.
            Filters.Add(New Filter("ServiceSiteId", OperatorType.Equal, Participant.Member.ClinicId), ComparerType.[And])
            RefData.GetData(LocalReferenceData.TableEnum.Clinics, WIC.Utilities.Mapping.ClinicMapping.GetMappings(), Clinics, Filters, False)

            ' Agency and clinic fields are only filled when both lookups return a row; otherwise
            ' the notice leaves them unset.
            If Agencies.Count > 0 And Clinics.Count > 0 Then
                .AgencyAddress = Clinics(0).Address
                .AgencyCity = Clinics(0).City
                ' Keeps the text after the first hyphen, trimmed. For "12 - Main Clinic" the
                ' hyphen is at index 3, so 12 characters starting at index 4 give " Main Clinic"
                ' and then "Main Clinic". Without a hyphen IndexOf returns -1, so the whole name
                ' is kept.
                .AgencyName = Clinics(0).ClinicName.Substring(Clinics(0).ClinicName.IndexOf("-") + 1, Len(Clinics(0).ClinicName) - (Clinics(0).ClinicName.IndexOf("-") + 1)).Trim
                .AgencyState = Clinics(0).StateCode
                .AgencyZipCode = Utilities.FormatZip(Clinics(0).ZipCode.Trim)
                .FairHearingOfficerName = Agencies(0).FairHearingOfficerName
                ' The fair hearing officer's phone number comes from the clinic record, not the
                ' agency.
                .FairHearingOfficerTelephone = Utilities.FormatTelePhone(Clinics(0).Telephone.Trim)
            End If
            Agencies = Nothing
            Clinics = Nothing

            If Not Participant.Certification Is Nothing Then .CertificationId = Participant.Certification.CertificationId
            .Gender = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.GenderCode, Me.Participant.Member.GenderCode, False)
            .HouseholdId = Participant.Member.HouseholdId
            .LastName = Participant.Member.LastName
            .FirstName = Participant.Member.FirstName
            .MailAddress = Participant.Household.MailAddress
            .MailCity = Participant.Household.MailCity
            .MailState = Participant.Household.MailState
            .MailZip = Utilities.FormatZip(Participant.Household.MailZip.Trim)
            .MiddleInitial = Participant.Member.MiddleInitial
            RaceListItems = New WIC.Common.RaceEthnicityListItems
            ' A fresh Filters object keeps the agency and clinic conditions out of the
            ' race/ethnicity lookup.
            Filters = New Filters
            Filters.Add(New Filter("WICRACEETHNICITYCD", OperatorType.Equal, Participant.Member.RaceEthnicityCode), ComparerType.[And])
            RefData.GetData(LocalReferenceData.TableEnum.HivManagerRaceEthnicity, WIC.Common.Mapping.RaceEthnicityListItemMapping.GetMappings(), RaceListItems, Filters, False)
            If RaceListItems.Count > 0 Then
                .RaceEthnicity = RaceListItems(0).WicRaceDescription
            End If
            RaceListItems = Nothing


            .StateWicId = Participant.Member.StateWicId
            .Telephone = Utilities.FormatPhone(Participant.Household.Telephone1.Trim)
            ' Verify has already rejected a DBNull date, so the conversion has a value to work
            ' with.
            .TerminationDate = CDate(uccTerminationDate.Value)
            ' The notice shows the reason's display text, not its ExternalID code.
            .TerminationReason = Me.cboTerminationReason.Text
        End With

        TermNoticeListItems.Add(TermNoticeListItem)

        PrinterName = String.Empty
        PrinterSetting = New PrinterSetting
        PrinterSetting = frmDefaultPrinters.GetReportPrinterName(PrinterType.ReportPrinter)

        ' A workstation without a report printer stops the notice with this message. By this point
        ' btnOK_Click has already saved the termination.
        If PrinterSetting Is Nothing Then
            Throw New ApplicationException("No printer has been specified for this workstation.")
        End If

        PrinterName = PrinterSetting.PrinterName
        BinNumber = frmDefaultPrinters.GetReportTrayKind(PrinterType.ReportPrinter)

        Auth = New WIC.Shared.Security.AuthenticationManager
        Report = New OfficalNotificationMergeReport(TermNoticeListItems)
        Report.IsPostcard = False
        ' The Spanish letter is chosen only when the household's language code equals the Spanish
        ' constant.
        Report.IsSpanish = (Participant.Household.LanguagePreferenceCode = Spanish)
        Report.PrintLetter(PrinterName, BinNumber, System.Windows.Forms.Application.StartupPath)
        ' The report supplies a health note for this member, attributed to the signed-in user.
        HealthNote = Report.GetHealthNote(Participant.Member.StateWicId, Auth.CurrentUser.UserId)
        builder = New StringBuilder(HealthNote.Text)
        ' Adds two blank lines and the termination date as MM/dd/yyyy, then two more blank lines
        ' and the reason text, after the report's own note text.
        builder.Append("" & vbNewLine & vbNewLine).Append("Termination Date: ").Append(TermNoticeListItem.TerminationDate.ToString("MM/dd/yyyy")).Append("" & vbNewLine & vbNewLine).Append("Termination Reason: ").Append(TermNoticeListItem.TerminationReason)
        HealthNote.Text = builder.ToString
        ' Saved separately from the participant, so the health note is stored only when the letter
        ' has printed without an exception.
        WIC.ServiceAgents.Instance.ParticipantServicesAgent.SaveHealthNote(HealthNote)
    End Sub

#End Region

#Region " Event Handlers "

    Private Sub frmTerminateParticipant_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        ' Initialize Help
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & "..\help\Clinic.chm"
        Dim ResourceMgr As New WIC.Common.ResourceManager
        Try
            Me.Icon = ResourceMgr.GetIcon(4003D)
            Me.Text = FormTitle
            LoadTerminationReason()
            ' Defaulting to today passes Verify's lower bound; it still fails if the certification
            ' ended before today.
            uccTerminationDate.Value = Date.Today
            ' A notice is printed by default unless the user clears this box.
            chkCreateTerminationNotice.Checked = True
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ResourceMgr = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub uccTerminationDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccTerminationDate.KeyDown
        Me.Cursor = Cursors.WaitCursor
        Try
            'The textbox allows the backspace, right arrow, left arrow and delete keys
            'to be pressed and interpted.  The datename/increment control interpts the up and
            'down arrows though.  This essentially makes the bacspace, right arrow, left arrow and delete
            'keyboard events available for which se must 'hack'  into and then tell the framework not to
            'work with so they can be used for deleting characters from the text box.

            If uccTerminationDate.Value Is DBNull.Value And _
                         (e.KeyData = Keys.Up Or e.KeyData = Keys.Down) Then
                ' With no date entered, Up and Down are swallowed so the spin behaviour has no
                ' empty value to step from.
                e.Handled = True
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Verify throws on invalid input, which skips every update below and is shown by
            ' HandleException.
            Me.Verify()
            Participant.Member.TerminatedDate = CDate(uccTerminationDate.Value)
            Participant.Member.IsTerminated = True
            Participant.Member.HasVocDocument = True
            ' The terminated member is flagged as no longer holding a valid certification.
            Participant.Member.HasValidCertification = False
            ' Reason, notice choice and date are written to the certification only when one
            ' exists.
            If Not Participant.Certification Is Nothing Then
                Participant.Certification.TerminationReasonCode = CStr(cboTerminationReason.SelectedValue)
                Participant.Certification.CreateTerminationNotice = chkCreateTerminationNotice.Checked
                Participant.Certification.TerminationDate = CDate(uccTerminationDate.Value)
            End If
            Participant.CompactData()
            WIC.Common.Logger.Write("Add Risk Factors - frmTerminateParticipant.click - SaveParticipant")
            ' The returned object replaces the current one, so PrintNotice reads the saved
            ' participant.
            Participant = WIC.ServiceAgents.Instance.ParticipantServicesAgent.SaveParticipant(Participant)

            ' Printing happens after the save, so a printing error is reported while the
            ' termination stays saved and the dialog stays open.
            If chkCreateTerminationNotice.Checked Then
                Me.PrintNotice()
            End If

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            ' Disposing closes the dialog after DialogResult has been set to OK for the caller.
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmTerminateParticipant_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' The KeyPress arguments are passed as the EventArgs that btnOK_Click expects, so Enter
        ' runs the full verify, save and print path.
        If Asc(e.KeyChar) = EnterKey Then btnOK_Click(sender, e)
    End Sub

#End Region
End Class
