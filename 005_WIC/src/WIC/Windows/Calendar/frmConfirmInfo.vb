' Records whether a household member's appointment or group class enrollment is confirmed, with a
' confirmation date and a comment. The caller sets AppointmentListItem, IsGroupClass and
' MemberName before showing the form. On load, the form fills its labels from the household
' fetched by the participant service agent and takes the current confirmation state from the list
' item. OK loads the Appointment or ClassEnrollment by AppointmentId, writes the edited values,
' saves them through the calendar service agent, copies the results back into the list item and
' the ScheduleConfirmed properties, and can then open the notice form.
Imports WIC.Calendar
Imports WIC.Common
Imports WIC.ServiceAgents
Imports WIC.Reporting
Imports DRALENIA.BPDS
Imports WIC.Participant


Namespace WIC.Windows.Calendar

''' <summary>
''' Editable form to confirm appointments and group classes
''' </summary>
''' <remarks></remarks>
Public Class frmConfirmInfo

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Constants"

    ' Form titles
    Private Const Title As String = "Confirm Appointment"
    Private Const GroupTitle As String = "Confirm Group Nutrition Class"

    ''' <summary>
    ''' Held as a string but compared with the Integer from Asc, so VB converts it to the number 13,
    ''' the carriage return produced by the Enter key.
    ''' </summary>
    Private Const EnterKey As String = "13"

#End Region

#Region "Form level Declarations"

    ''' <summary>
    ''' Serves as both the input record and the output: the household, confirmation state and ids
    ''' are read from it, and OK writes the saved values back into it. It must be set before the
    ''' form loads, or InitializeInterface fails and Load reports the error.
    ''' </summary>
    Private mAppointmentListitem As AppointmentListItem
    Private mGroupClass As Boolean = False
    Private mMemberName As String = String.Empty
    Private mIsConfirmed As Boolean = False

    'Required for report generate on print in rescheduler 
    Private mIsScheduleConfirmed As Boolean = False
    ''' <summary>
    ''' Nothing for a Date gives Date.MinValue, which stays in place unless OK completes a save.
    ''' </summary>
    Private mScheduleConfirmedDate As Date = Nothing
    Private mScheduleConfirmedComment As String = String.Empty

#End Region

#Region "Properties"

    Public Property AppointmentListItem() As AppointmentListItem
        Get
            Return mAppointmentListitem
        End Get
        Set(ByVal Value As AppointmentListItem)
            mAppointmentListitem = Value
        End Set
    End Property

    Public Property IsGroupClass() As Boolean
        Get
            Return mGroupClass
        End Get
        Set(ByVal Value As Boolean)
            mGroupClass = Value
        End Set
    End Property

    Public Property MemberName() As String
        Get
            Return mMemberName
        End Get
        Set(ByVal Value As String)
            mMemberName = Value
        End Set
    End Property

    Public Property IsScheduleConfirmed() As Boolean
        Get
            Return mIsScheduleConfirmed
        End Get
        Set(ByVal Value As Boolean)
            mIsScheduleConfirmed = Value
        End Set
    End Property

    Public Property ScheduleConfirmedComment() As String
        Get
            Return mScheduleConfirmedComment
        End Get
        Set(ByVal Value As String)
            mScheduleConfirmedComment = Value
        End Set
    End Property

    Public Property ScheduleConfirmedDate() As Date
        Get
            Return mScheduleConfirmedDate
        End Get
        Set(ByVal Value As Date)
            mScheduleConfirmedDate = Value
        End Set
    End Property

#End Region

#Region "Methods"

    Private Sub InitializeInterface()
        ' ***********************************************************
        '  Description: Initializes form by 
        '    populating the form with values from
        '    the current record. 
        '    for add, set default values
        ' ***********************************************************
        Dim lResourceManager As New WIC.Common.ResourceManager

        Try

            Me.Icon = lResourceManager.GetIcon(4039)

            If Not IsGroupClass Then
                Me.Text = Title
                chkConfirm.Text = "Appointment Confirmed"
            Else
                Me.Text = GroupTitle
                chkConfirm.Text = "Class Confirmed"
            End If

            ' Get the household info 
            Dim lHousehold As New Household
            ' The household is looked up by the list item's HouseholdId; only its mailing address
            ' and first telephone number are shown.
            lHousehold = ServiceAgents.Instance.ParticipantServicesAgent().GetHousehold(mAppointmentListitem.HouseholdId)

            lblNameVal.Text = MemberName

            ' set the info in the interface
            lblAddressVal.Text = lHousehold.MailAddress
            lblCityStateAndZipVal.Text = lHousehold.MailCity & ", " & lHousehold.MailState & " " & WIC.Common.Utilities.FormatZip(lHousehold.MailZip)
            ' Added in Build 5.2.1 for formatting phone numbers.
            If lHousehold.Telephone1.Length > 9 Then
                lblTelephoneVal.Text = Val(lHousehold.Telephone1).ToString("###-###-####")
            Else
                lblTelephoneVal.Text = lHousehold.Telephone1
            End If
            
            mIsConfirmed = mAppointmentListitem.IsConfirmed
            ' If this changes Checked to True, the CheckedChanged handler runs and stamps the date
            ' with Date.Now, so the stored date must be written after this line.
            chkConfirm.Checked = mAppointmentListitem.IsConfirmed

            'set calendar control enabled status based on isConfirmed
            uccConfirmDate.Enabled = chkConfirm.Checked

            ' Overwrites the Date.Now set by the handler with the date saved earlier; an
            ' unconfirmed item leaves the date control disabled and unset.
            If uccConfirmDate.Enabled Then
                uccConfirmDate.Text = mAppointmentListitem.ConfirmedDate
            End If
            txtComments.Text = mAppointmentListitem.ConfirmedComment

            'Added in build 4.9.11 for print the status letter while confirming the appointment externally.
            chkPrintNotice.Checked = False

        Catch ex As Exception
            ' Rethrown to frmConfirmInfo_Load, which reports it through HandleException.
            Throw ex
        Finally

            lResourceManager = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Gathers all failed constraints into one Rules list and throws them together as a
    ''' FormVerificationException. btnOk_Click catches it, so nothing is saved and the form stays
    ''' open.
    ''' </summary>
    Private Sub Verify()
        ' ***********************************************************
        '  Description: verifies that the constraints on screen 
        '    entry have been met.
        ' ***********************************************************
        Dim lRules As New DRALENIA.BPDS.Rules
        Dim lResourceManager As New WIC.Common.ResourceManager


        Try
            ' Clear the rules.
            lRules.Clear()
            ClearHalo()

            ' A DBNull value from the date control means no date has been entered.
            If uccConfirmDate.Value Is System.DBNull.Value Then
                ' The resource message contains a "{Control Label}" placeholder, which is replaced
                ' with the field's caption; "ConfirmedDate" is passed as the rule's last argument.
                lRules.Add(Rule.LevelTypeEnum.ltError, lResourceManager.GetString(10032).Replace( _
                       "{Control Label}", "Date Confirmed"), "", "ConfirmedDate")
            End If
        Catch ex As Exception
            ' An unexpected error becomes an error rule, so the caller receives it as a
            ' verification failure and not as a raw exception.
            lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ltError, ex.Message, "", "")
        Finally
            ' The throw happens in Finally, so it covers both missing-date rules and converted
            ' exceptions.
            If lRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(lRules)
            End If

            lResourceManager = Nothing
            lRules = Nothing
        End Try
    End Sub

#End Region

#Region "Events"

    Private Sub frmConfirmInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor


        ' Change the HelpNamespace property of the help provider at run time so
        ' a context sensitive help topic will be shown.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"

        Try


            InitializeInterface()
            chkConfirm.Focus()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub chkConfirmComplete_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkConfirm.CheckedChanged
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try

            ' Unchecking clears the date and checking stamps the current date and time, so the
            ' date always follows the checkbox while the form is open.
            uccConfirmDate.Enabled = chkConfirm.Checked
            If chkConfirm.Checked = False Then
                uccConfirmDate.Text = ""
            ElseIf chkConfirm.Checked = True Then
                uccConfirmDate.Value = Date.Now()
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Closes without saving, so the list item and the ScheduleConfirmed properties keep their
    ''' earlier values.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' ***********************************************************
        '  Description: Closes the form without saving changes.
        ' ***********************************************************

        Dispose()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' ***********************************************************
        '  Description: Closes the form after saving changes.
        ' ***********************************************************
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            'Verify only if chkConfirm is check
            If chkConfirm.Checked Then
                Verify()
            End If

            ' Both branches look up their record by the list item's AppointmentId; for a group
            ' class that id is passed to GetClassEnrollment.
            If Not IsGroupClass Then

                Dim lAppointment As Appointment
                lAppointment = ServiceAgents.Instance.CalendarServicesAgent().GetAppointment(mAppointmentListitem.AppointmentId)
                lAppointment.IsConfirmed = chkConfirm.Checked
                If uccConfirmDate.Value Is System.DBNull.Value Then
                    ' Date.MinValue stands for "no confirmation date" in the saved record.
                    lAppointment.ConfirmedDate = Date.MinValue
                Else
                    ' The control's text is converted to a Date by VB's implicit conversion, which
                    ' uses the current culture.
                    lAppointment.ConfirmedDate = uccConfirmDate.Text
                End If

                lAppointment.ConfirmedComment = txtComments.Text.Trim
                ServiceAgents.Instance.CalendarServicesAgent().SaveAppointment(lAppointment)
                ' The date is copied back from the saved record so the caller's list shows exactly
                ' what was stored.
                mAppointmentListitem.ConfirmedDate = lAppointment.ConfirmedDate
                mScheduleConfirmedDate = lAppointment.ConfirmedDate
            Else
                Dim lClassEnrollment As ClassEnrollment
                lClassEnrollment = ServiceAgents.Instance.CalendarServicesAgent().GetClassEnrollment(mAppointmentListitem.AppointmentId)
                lClassEnrollment.IsConfirmed = chkConfirm.Checked
                If uccConfirmDate.Value Is System.DBNull.Value Then
                    lClassEnrollment.ConfirmedDate = Date.MinValue
                Else
                    lClassEnrollment.ConfirmedDate = uccConfirmDate.Text
                End If
                lClassEnrollment.ConfirmedComments = txtComments.Text.Trim
                ServiceAgents.Instance.CalendarServicesAgent().SaveClassEnrollment(lClassEnrollment)
                mAppointmentListitem.ConfirmedDate = lClassEnrollment.ConfirmedDate
                mScheduleConfirmedDate = lClassEnrollment.ConfirmedDate
            End If
            mAppointmentListitem.IsConfirmed = chkConfirm.Checked
            mAppointmentListitem.ConfirmedComment = txtComments.Text.Trim

            ' These values are exposed through IsScheduleConfirmed, ScheduleConfirmedDate and
            ' ScheduleConfirmedComment for the code that opened this form.
            mIsScheduleConfirmed = chkConfirm.Checked
            mScheduleConfirmedComment = txtComments.Text.Trim

            mAppointmentListitem.IsConfirmed = chkConfirm.Checked
            mAppointmentListitem.ConfirmedComment = txtComments.Text.Trim

            ' The notice form gets a one-item collection holding this list item, which already has
            ' the updated confirmation. The report is generated only if the user accepts that
            ' dialog, and the form is disposed of afterwards.
            If chkPrintNotice.Checked Then
                Dim appointmentNoticeForm As New frmGenerateAppointmentNotice
                With appointmentNoticeForm
                    .AppointmentListItems = New WIC.Calendar.AppointmentListItems
                    .AppointmentListItems.Add(mAppointmentListitem)
                    .AppointmentNoticeReportType = AppointmentNoticeReportTypeEnum.anrNotice
                    .Mode = FormModeEnum.fmSchedule
                    .AppointmentRescheduleToClinic = mAppointmentListitem.ClinicId
                    .ShowDialog()
                End With
                If appointmentNoticeForm.DialogResult = DialogResult.OK Then
                    appointmentNoticeForm.GenerateNoticeReport()
                End If
                appointmentNoticeForm.Dispose()
            End If

            ' Set only after the save and any notice printing succeed; when the form is shown
            ' modally, this closes it with OK. On an exception, HandleException runs and the form
            ' stays open.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Enter behaves like clicking OK, including verification and saving; the KeyPressEventArgs is
    ''' passed on as the click's EventArgs.
    ''' </summary>
    Private Sub frmFollowupInfo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If Asc(e.KeyChar) = EnterKey Then
            btnOk_Click(sender, e)
        End If
    End Sub

#End Region


End Class

End Namespace
