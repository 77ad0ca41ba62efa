' Collects a date range and a choice between one participant and the whole household, then prints
' a landscape Participant Appointment Schedule report. Clicking OK or pressing Enter calls Verify
' first, which throws a FormVerificationException that the click handler's catch passes to
' HandleException. Only after verification passes does the handler fetch schedule rows from the
' calendar service and reformat their time, telephone and zip fields. It then passes the rows to
' GenerateReport. The caller must set MemberListItem before OK is clicked, because its StateWicId
' or HouseholdId selects which schedule rows are fetched.
Namespace WIC.Windows.Calendar
Public Class frmGenerateParticipantAppointmentSchedule
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Kept as the text "13" and compared with the integer from Asc in the KeyPress handler, which
    ''' relies on Visual Basic converting between string and number.
    ''' </summary>
    Const EnterKey As String = "13"                 ' Chr(13) = Return key
    Private mMemberListItem As WIC.Participant.MemberListItem
    ''' <summary>
    ''' Shared across calls to Verify, which clears it at the start of each run, so each
    ''' verification reports only the current form state.
    ''' </summary>
    Private mBrokenRules As DRALENIA.BPDS.Rules = New DRALENIA.BPDS.Rules

    ''' <summary>
    ''' Supplies the identifiers used by btnOK_Click: StateWicId when the current participant is
    ''' selected, and HouseholdId when all members are selected.
    ''' </summary>
    Public Property MemberListItem() As WIC.Participant.MemberListItem
        Get
            Return Me.mMemberListItem
        End Get
        Set(ByVal value As WIC.Participant.MemberListItem)
            Me.mMemberListItem = value
        End Set
    End Property

    ''' <summary>
    ''' Gathers every failed check before reporting any, so the user sees all problems at once. Each
    ''' rule carries the Tag of the offending control. The throw sits in Finally, so an unexpected
    ''' error caught here is also raised as a verification failure instead of being swallowed.
    ''' </summary>
    Private Sub Verify()

        Dim lResourceManager As New WIC.Common.ResourceManager
        Try
            'clear business rules collection
            mBrokenRules.Clear()
            ClearHalo()

            'Checks required fields
            If uccFromDate.Value Is DBNull.Value Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Informational, lResourceManager.GetString(10032).Replace("{Control Label}", "Date Range From "), "", uccFromDate.Tag)
            End If

            If uccToDate.Value Is DBNull.Value Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Informational, lResourceManager.GetString(10032).Replace("{Control Label}", "Date Range To "), "", uccToDate.Tag)
            End If

            ' The date comparisons run only when both dates are filled in, so an empty field
            ' produces just its required-field rule. The two tests are plain comparisons, so the
            ' non-short-circuit And evaluates both safely.
            If Not uccToDate.Value Is DBNull.Value And Not uccFromDate.Value Is DBNull.Value Then
                If CType(uccFromDate.Value, Date) < Today.Date Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Informational, lResourceManager.GetString(10155), "", uccFromDate.Tag)
                End If

                If CType(uccToDate.Value, Date) < Today.Date Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Informational, lResourceManager.GetString(10155), "", uccToDate.Tag)
                End If

                ' A reversed range, for example From = the 10th and To = the 5th, is flagged on
                ' the From control, next to any past-date rules already added.
                If CType(uccToDate.Value, Date) < CType(uccFromDate.Value, Date) Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Informational, lResourceManager.GetString(10269), "", uccFromDate.Tag)
                End If
            End If

        Catch oException As Exception
            ' Business rule validation error
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Informational, oException.Message, "", "")
        Finally
            lResourceManager = Nothing
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Builds five named parameters that the report definition reads by name, then prints one
    ''' simplex landscape copy on the configured report printer. Errors are handled here and not
    ''' rethrown, so btnOK_Click goes on to set DialogResult to OK even if printing fails.
    ''' </summary>
    Private Sub GenerateReport(ByVal participantScheduleListItems As WIC.Calendar.ParticipantScheduleListItems)

        Dim lReportParameter As New WIC.Reporting.ReportParameter
        Dim lReportEngine As New WIC.Windows.Reporting.ReportEngine
        Dim lPrintSettings As New WIC.Windows.Reporting.PrintSettings
        Dim lReportParameters() As WIC.Reporting.ReportParameter
        Dim lBuffer As New System.Text.StringBuilder
        Dim lReportManager As New WIC.Windows.Reporting.ReportManager
        Dim lAuthenticationManager As New WIC.Shared.Security.AuthenticationManager
        Dim lUserProfile As WIC.Security.UserProfile

        Try
            ' The staff member shown on the report is the signed-in user, looked up by user id
            ' through the system services agent.
            lUserProfile = WIC.ServiceAgents.Instance.SystemServicesAgent().GetUserProfile(lAuthenticationManager.CurrentUser.UserId)

            'StaffMember Combine firstname and lastname
            lBuffer.Append(lUserProfile.FirstName).Append(" ").Append(lUserProfile.LastName)

            lReportParameters = System.Array.CreateInstance(lReportParameter.GetType(), 5)
            lReportParameters(0) = New WIC.Reporting.ReportParameter
            lReportParameters(0).Name = "parReportName"
            lReportParameters(0).Value = "Participant Appointment Schedule Report"

            lReportParameters(1) = New WIC.Reporting.ReportParameter
            lReportParameters(1).Name = "parStaffMember"
            lReportParameters(1).Value = lBuffer.ToString

            lReportParameters(2) = New WIC.Reporting.ReportParameter
            lReportParameters(2).Name = "parFrom"
            ' The dates were cast to Date in the same way in Verify, which has already rejected
            ' empty values before this runs.
            lReportParameters(2).Value = CType(uccFromDate.Value, Date)

            lReportParameters(3) = New WIC.Reporting.ReportParameter
            lReportParameters(3).Name = "parTo"
            lReportParameters(3).Value = CType(uccToDate.Value, Date)

            lReportParameters(4) = New WIC.Reporting.ReportParameter
            lReportParameters(4).Name = "parReportHeading"
            lReportParameters(4).Value = WIC.LocalCache.BusinessRules.GetReportHeading

            lPrintSettings.PaperOrientation = WIC.Reporting.PaperOrientation.Landscape
            WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New ParticipantAppointmentScheduleReportDefinition( _
                                                            participantScheduleListItems, _
                                                            lReportParameters), _
                                                            WIC.Shared.Settings.PrinterType.ReportPrinter, _
                                                            1, _
                                                            WIC.Reporting.PaperOrientation.Landscape, _
                                                            WIC.Reporting.DuplexSetting.Simplex _
                                                            )
        Catch oException As System.Exception
            Me.HandleException(oException, Me.Text)
        Finally
            lReportEngine = Nothing
            lPrintSettings = Nothing
            lReportParameter = Nothing
            lAuthenticationManager = Nothing
            lUserProfile = Nothing
            lReportManager = Nothing
        End Try

    End Sub

    Private Sub frmGenerateParticipantAppointmentSchedule_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        ' The help file is found relative to the application's base directory, one folder up in
        ' help, so it depends on where the program is installed.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & _
            "..\help\Clinic.chm"

        HelpProvider1.SetHelpKeyword(Me, "common/generate_participant_appointment_schedule_screen.htm")

        ' Load the Resource Manager
        Dim lResourceManager As New WIC.Common.ResourceManager

        Try

            ' Populate company logo
            Me.Icon = lResourceManager.GetIcon(4042)

            'set initial focus
            Me.uccFromDate.Focus()

        Catch oException As System.Exception
            Me.HandleException(oException, Me.Text)
        Finally
            lResourceManager = Nothing
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        'set cursor
        Me.Cursor = Cursors.WaitCursor

        Dim lParticipantScheduleListItems As WIC.Calendar.ParticipantScheduleListItems = Nothing
        Dim lResourceManager As New WIC.Common.ResourceManager
        Dim lUtilities As WIC.Common.Utilities

        Try
            'verify dates
            Verify()

            'get data
            If radCurrentParticipant.Checked Then
                ' Single-participant mode passes an empty household id and the participant's
                ' StateWicId; household mode below does the reverse, so the service filters on
                ' whichever argument is filled.
                lParticipantScheduleListItems = WIC.ServiceAgents.Instance.CalendarServicesAgent().GetParticipantAppointmentSchedule(String.Empty, mMemberListItem.StateWicId)
            ElseIf radAllMembers.Checked Then
                lParticipantScheduleListItems = WIC.ServiceAgents.Instance.CalendarServicesAgent().GetParticipantAppointmentSchedule(mMemberListItem.HouseholdId, String.Empty)
            End If 'radCurrentParticipant

            'format
            For Each lAppScheduleListItem As WIC.Calendar.ParticipantScheduleListItem In lParticipantScheduleListItems
                ' Each row's stored time string is rewritten in place through ConvertStringToTime
                ' before the report sees it.
                lAppScheduleListItem.ScheduleTime = WIC.Common.Utilities.ConvertStringToTime(lAppScheduleListItem.ScheduleTime)
            Next lAppScheduleListItem

            If lParticipantScheduleListItems.Count > 0 Then

                For Each lParticipantScheduleListItem As WIC.Calendar.ParticipantScheduleListItem In lParticipantScheduleListItems
                    'format telephone
                    If IsNumeric(lParticipantScheduleListItem.Telephone) Then
                        ' Only purely numeric numbers are reformatted, for example 5551234567
                        ' becomes 555-123-4567. Numbers that already contain dashes or letters
                        ' fail IsNumeric and are left as they are.
                        lParticipantScheduleListItem.Telephone = CDbl(lParticipantScheduleListItem.Telephone).ToString("###-###-####")
                    End If

                    'format zipcode
                    If IsNumeric(lParticipantScheduleListItem.MailZip) Then
                        ' A numeric zip of 5 to 8 characters is right-padded with zeros to 9, for
                        ' example 12345 becomes 123450000. Nine-digit zips, and zips shorter than
                        ' 5, reach ZipCode unchanged.
                        If lParticipantScheduleListItem.MailZip.Trim.Length > 0 AndAlso _
                           (lParticipantScheduleListItem.MailZip.Trim.Length >= 5 And _
                           lParticipantScheduleListItem.MailZip.Trim.Length < 9) Then

                            lParticipantScheduleListItem.MailZip = lParticipantScheduleListItem.MailZip.PadRight(9, "0"c)

                        End If

                        'format zip code for client side
                        lParticipantScheduleListItem.MailZip = New WIC.Common.ZipCode(lParticipantScheduleListItem.MailZip).ToString

                    End If 'numeric
                Next lParticipantScheduleListItem

                'generate report
                Call GenerateReport(lParticipantScheduleListItems)

                'close form
                Me.DialogResult = System.Windows.Forms.DialogResult.OK

            Else
                'no data was found
                MsgBox(lResourceManager.GetString(10204), MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch oException As Exception
            Me.HandleException(oException, Me.Text)
        Finally
            lParticipantScheduleListItems = Nothing
            Me.Cursor = Cursors.Default
            lResourceManager = Nothing
            lUtilities = Nothing
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    Private Sub frmGenerateParticipantAppointmentSchedule_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        ' Pressing Enter anywhere on the form runs the same path as clicking OK, including
        ' verification.
        If Asc(e.KeyChar) = EnterKey Then btnOK_Click(sender, e)

    End Sub

End Class
End Namespace
