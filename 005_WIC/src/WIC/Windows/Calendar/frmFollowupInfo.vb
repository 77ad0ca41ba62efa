Imports WIC.Calendar
Imports WIC.Common
Imports WIC.Participant
Imports DRALENIA.BPDS
Imports WIC
Imports WIC.Windows.Reporting

Namespace WIC.Windows.Calendar
''' <summary>
''' Dialog for recording follow-up on one missed appointment or class enrollment. The caller sets
''' AppointmentListItem before showing it, and this form updates that same item after a successful
''' save.
''' </summary>
Public Class frmFollowupInfo
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Fields & Constants "

    ''' <summary>form title text constant.</summary>
    Private Const Title As String = "Follow-up Information"
    ''' <summary>Constant indicates the Enter key</summary>
    Private Const EnterKey As String = "13"
    ''' <summary>Fields for the corresponding proerties.</summary>
    Private mAppointmentListitem As AppointmentListItem

#End Region

#Region " Properties "

    ''' <summary>
    ''' sets and gets the appointmentlistitem object for which the followup info is being logged.
    ''' </summary>
    Public Property AppointmentListItem() As AppointmentListItem
        Get
            Return mAppointmentListitem
        End Get
        Set(ByVal Value As AppointmentListItem)
            mAppointmentListitem = Value
        End Set
    End Property
#End Region

#Region " Methods "

    ''' <summary>
    ''' sets the form icon
    ''' gets the information from the servet agent
    ''' sets the screen controls values
    ''' </summary>
    Private Sub InitializeInterface()

        Dim aResourceManager As New WIC.Common.ResourceManager

        Try
            Me.Icon = aResourceManager.GetIcon(4118)

            'assign the form text
            Me.Text = Title

            'create the house hold object
            Dim aHousehold As New Household
            aHousehold = ServiceAgents.Instance.ParticipantServicesAgent.GetHousehold(mAppointmentListitem.HouseholdId)

            'assign the contact information.
            lblNameVal.Text = mAppointmentListitem.MemberName
            lblAddressVal.Text = aHousehold.MailAddress
            lblCityStateAndZipVal.Text = aHousehold.MailCity & ", " & aHousehold.MailState & " " & WIC.Common.Utilities.FormatZip(aHousehold.MailZip)
            ' Ten or more characters are formatted as a phone number. Val reads the leading
            ' digits, so "5551234567" becomes "555-123-4567". Shorter values are shown unchanged.
            If aHousehold.Telephone1.Length > 9 Then
                lblTelephoneVal.Text = Val(aHousehold.Telephone1).ToString("###-###-####")
            Else
                lblTelephoneVal.Text = aHousehold.Telephone1
            End If

            'fill the controls.
            chkFollowupComplete.Checked = mAppointmentListitem.IsFollowupCompleted
            ' Setting Checked above raises CheckedChanged, which also clears the date when the
            ' follow-up is not complete.
            uccFollowupDate.Enabled = chkFollowupComplete.Checked
            ' The date and comments always start empty and are not loaded from the saved
            ' follow-up.
            uccFollowupDate.Text = ""
            txtComments.Text = ""
            chkPrintNotice.Checked = False

        Catch ex As Exception
            Throw ex
        Finally
            aResourceManager = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Performs validations on the screen.
    ''' </summary>
    Private Sub Verify()

        Dim aRules As New Rules
        Dim aResourceManager As New WIC.Common.ResourceManager

        Try
            aRules.Clear()
            Me.ClearHalo()

            'check if followup date is empty
            If uccFollowupDate.Value Is DBNull.Value Then
                ' The last argument matches the Tag set on uccFollowupDate.
                aRules.Add(Rule.LevelTypeEnum.ErrorLevel, aResourceManager.GetString(10032).Replace("{Control Label}", "Follow-up Date"), "", "FollowupDate")
            End If

        Catch ex As Exception
            ' Unexpected errors become error rules so they reach the user through the same
            ' verification path.
            aRules.Add(Rule.LevelTypeEnum.ErrorLevel, ex.Message, "", "")
        Finally
            ' Any collected rule, including one built from an exception, is raised as
            ' FormVerificationException. This stops btnOk_Click before anything is saved.
            If aRules.Count > 0 Then
                Throw New FormVerificationException(aRules)
            End If
            aResourceManager = Nothing
            aRules = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' 	- calls a method to initialize the interface.
    ''' </summary>
    Private Sub frmFollowupInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'turn the application cursor to WaitCursor
        Me.Cursor = Cursors.WaitCursor

        'Setting helporivder for online help
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"

        Try
            'fill the screen values.
            Me.InitializeInterface()
            'assign the focus.
            chkFollowupComplete.Focus()
        Catch ex As Exception
            ' Load errors are reported and the form still opens.
            HandleException(ex, Me.Text)
        Finally
            'reset the application cursor
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' enables and clears the followup date based on the followup checkbox selection.
    ''' </summary>
    ''' <remarks>
    '''  - reset the appLication mouse ptr to default
    '''  - resets application cursor
    '''  - calls procedure Error handler
    ''' </remarks>
    Private Sub chkFollowupComplete_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFollowupComplete.CheckedChanged

        'turn the application cursor to WaitCursor
        Me.Cursor = Cursors.WaitCursor

        Try
            'enable or disable the follow-up date 
            uccFollowupDate.Enabled = chkFollowupComplete.Checked
            'clear the follow-up date, if the unchecked followup is unchecked
            If chkFollowupComplete.Checked = False Then uccFollowupDate.Text = ""

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            'reset application cursor to default
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' 	- close the form with cancel
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    '''  - reset the appLication mouse ptr to default
    '''  - resets application cursor
    '''  - calls procedure Error handler
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click

        'start the application cursor
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Only a completed follow-up needs a date. Unchecking clears the date, so that case
            ' saves the empty-date value below.
            If chkFollowupComplete.Checked Then
                'verify before saving the information.
                Verify()
            End If

            ' The record type is chosen by a case-sensitive substring match on the type
            ' description. Renaming the "Group Nutrition" types would send them down the
            ' appointment path.
            If mAppointmentListitem.TypeDescription.IndexOf("Group Nutrition") >= 0 Then
                Dim aClassEnrollment As ClassEnrollment

                ' The enrollment is fetched by the appointment id of the list item.
                aClassEnrollment = ServiceAgents.Instance.CalendarServicesAgent.GetClassEnrollment(mAppointmentListitem.AppointmentId)

                aClassEnrollment.FollowupCompleted = chkFollowupComplete.Checked
                'if empty date then update it as such.
                If uccFollowupDate.Value Is DBNull.Value Then
                    ' An empty follow-up date is stored as Date.MinValue on both the enrollment
                    ' and the list item.
                    aClassEnrollment.FollowupDate = Date.MinValue
                    mAppointmentListitem.FollowUpDate = Date.MinValue
                Else
                    ' The date is parsed from the displayed text, which uses the MM/dd/yyyy format
                    ' of the combo.
                    aClassEnrollment.FollowupDate = CDate(uccFollowupDate.Text)
                    mAppointmentListitem.FollowUpDate = aClassEnrollment.FollowupDate
                End If
                aClassEnrollment.FollowupComments = txtComments.Text.Trim
                aClassEnrollment.IsMissedNoticeProduced = chkPrintNotice.Checked

                'save class enrollment information
                ServiceAgents.Instance.CalendarServicesAgent.SaveClassEnrollment(aClassEnrollment)

                'update all appointment information since class enrollment information is only tracking
                ServiceAgents.Instance.CalendarServicesAgent.UpdateClassEnrollment(aClassEnrollment.ClassScheduleId, mAppointmentListitem.HouseholdId, aClassEnrollment.FollowupCompleted, aClassEnrollment.FollowupDate, aClassEnrollment.FollowupComments, aClassEnrollment.IsMissedNoticeProduced)

            Else
                Dim aAppointment As Appointment

                aAppointment = ServiceAgents.Instance.CalendarServicesAgent.GetAppointment(mAppointmentListitem.AppointmentId)
                aAppointment.IsFollowUpComplete = chkFollowupComplete.Checked

                If uccFollowupDate.Value Is DBNull.Value Then
                    aAppointment.FollowUpDate = Date.MinValue
                    mAppointmentListitem.FollowUpDate = Date.MinValue
                Else
                    aAppointment.FollowUpDate = CDate(uccFollowupDate.Text)
                    mAppointmentListitem.FollowUpDate = aAppointment.FollowUpDate
                End If

                aAppointment.FollowUpComments = txtComments.Text.Trim
                aAppointment.WasMissedNoticeProduced = chkPrintNotice.Checked

                ' The record is saved first, and then its values are passed with the household id
                ' and appointment date to UpdateAppointments.
                ServiceAgents.Instance.CalendarServicesAgent.SaveAppointment(aAppointment)

                'update all appointment information
                ServiceAgents.Instance.CalendarServicesAgent.UpdateAppointments(mAppointmentListitem.AppointmentDate, mAppointmentListitem.HouseholdId, aAppointment.IsFollowUpComplete, aAppointment.FollowUpDate, aAppointment.FollowUpComments, aAppointment.WasMissedNoticeProduced)

            End If

            'assign properites for further processing 
            mAppointmentListitem.FollowUpComments = txtComments.Text.Trim
            ' These updates happen before the notice is built because the report receives this
            ' same list item.
            mAppointmentListitem.IsFollowupCompleted = chkFollowupComplete.Checked


            'print the appointment notice if checkbox is checked
            If chkPrintNotice.Checked = True Then

                'create an object of the appointment notice screen and show the appointment notice report.
                Dim aFrmGenerateAppointmentNotice As New frmGenerateAppointmentNotice

                With aFrmGenerateAppointmentNotice
                    'set the generate appointment screen report type to a single missed appointment report
                    .AppointmentNoticeReportType = AppointmentNoticeReportTypeEnum.anrSingleMissed
                    'create a list of appointment list items
                    .AppointmentListItems = New AppointmentListItems
                    'add the appointmentistitem to the list.
                    .AppointmentListItems.Add(mAppointmentListitem)
                    ' grpPrintNotice is enabled only while Print Notice is checked, and
                    ' Participant is checked by default.
                    .PrintForHousehold = radHousehold.Checked
                    'show the report.
                    .ShowDialog()
                End With
                aFrmGenerateAppointmentNotice.Dispose()

            End If

            'close the form if everything is successful.
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            'restore the application cursor
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' 	- checks for the enter key
    ''' 	- calls btnOk_Click
    ''' </summary>
    Private Sub frmFollowupInfo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyPreview is set, so Enter pressed in any control reaches this handler. The string
        ' constant is converted to a number for the comparison.
        If Asc(e.KeyChar) = EnterKey Then
            btnOk_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' 	- enables print notice group box if print notice checked
    ''' </summary>
    Private Sub chkPrintNotice_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPrintNotice.CheckedChanged
        ' grpPrintNotice starts disabled in the designer. A radio choice made while it is enabled
        ' stays set after it is disabled, but it is read only when printing.
        If chkPrintNotice.Checked = True Then
            grpPrintNotice.Enabled = True
        Else
            grpPrintNotice.Enabled = False
        End If
    End Sub

#End Region

End Class
End Namespace
