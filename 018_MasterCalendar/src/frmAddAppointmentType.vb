' Dialog that collects a description, short description and reminder interval for a new
' appointment type and saves it through the calendar service. The caller sets AgencyId and
' AppointmentTypes before showing it. OK runs Verify and then SaveAppointmentType. Verify checks
' the inputs and rejects a description that duplicates an existing type. SaveAppointmentType turns
' the entered values into XML and sends it to the service.
Imports WIC.Windows.Calendar.CalendarExceptionProcessor

Partial Public Class frmAddAppointmentType

#Region " Public Properties "

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    ''' <summary>
    ''' The existing types for the agency, used by Verify to detect duplicate descriptions; if left
    ''' as Nothing, the loop over it throws and verification fails with that exception's message.
    ''' </summary>
    Public Property AppointmentTypes() As WIC.Calendar.AppointmentTypes
        Get
            Return mAppointmentTypes
        End Get
        Set(ByVal Value As WIC.Calendar.AppointmentTypes)
            mAppointmentTypes = Value
        End Set
    End Property

#End Region

#Region " Private Methods "

    Private Sub SaveAppointmentType()
        Dim mAppointmentType As New WIC.Calendar.AppointmentType
        Dim sAppointmentTypeXML As String = String.Empty

        Try
            mAppointmentType.AgencyId = mAgencyId
            mAppointmentType.Description = txtDescription.Text.Trim
            mAppointmentType.ShortDescription = txtShortDescription.Text.Trim
            ' Verify only checks that this text is non-empty, so a value that cannot convert
            ' throws here and is passed back to btnOK_Click.
            mAppointmentType.AppointmentReminderInterval = System.Convert.ToInt32(umeAppointmentReminderInterval.Text)

            ' The string handed to toXML is what the next line sends to the service.
            mTranslator.toXML(mAppointmentType, sAppointmentTypeXML)

            WIC.ServiceAgents.ServiceInstance.CalendarServices.SaveAppointmentType(sAppointmentTypeXML)

        Catch ex As Exception
            Throw ex
        Finally
            mAppointmentType = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Collects every failed rule before reporting, so the user sees all problems at once. On
    ''' return no rules are broken; otherwise a FormVerificationException carrying them is thrown.
    ''' </summary>
    Private Sub Verify()
        Try
            mBrokenRules.Clear()
            ClearHalo()
            ' A new instance is needed because the Load handler sets the shared field to Nothing
            ' when it finishes.
            mResourceManager = New WIC.Common.ResourceManager

            If txtDescription.Text.Trim.Equals("") Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032).Replace("{Control Label}", "Description"), "", "Description")
            End If

            If txtShortDescription.Text.Trim.Equals("") Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032).Replace("{Control Label}", "Short Description"), "", "ShortDescription")
            End If

            If umeAppointmentReminderInterval.Text.Trim.Equals("") Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032).Replace("{Control Label}", "Appointment Reminder Interval"), "", "ReminderInterval")
            End If

            ' Both sides are trimmed and compared case-insensitively, so an existing " Intake "
            ' blocks "intake"; Exit For keeps this to one duplicate rule.
            For Each mAppointmentType As WIC.Calendar.AppointmentType In mAppointmentTypes
                If String.Compare(mAppointmentType.Description.Trim, txtDescription.Text.Trim, True) = 0 Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10221), "", "Description")
                    Exit For
                End If
            Next mAppointmentType

        Catch ex As Exception
            ' Any unexpected error becomes a broken rule, so the Finally block reports it through
            ' the same exception.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
        End Try
    End Sub

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' Order matters: if Verify throws, nothing is saved and DialogResult stays unset, so the
    ''' dialog remains open for corrections; a failed save is reported the same way.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Verify()
            SaveAppointmentType()
            ' Setting DialogResult closes a dialog shown modally and reports OK to the caller.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmAddAppointmentType_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Cursor = Cursors.WaitCursor
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Calendar, WIC.Common.HelpIntegration.MainExecutableModeEnum.Application)

            mResourceManager = New WIC.Common.ResourceManager
            Me.Icon = mResourceManager.GetIcon(4054)
            Me.Text = Title

            txtDescription.Text = ""
            txtShortDescription.Text = ""

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' Released here, which is why Verify creates its own instance.
            mResourceManager = Nothing
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub txtDescription_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescription.KeyPress
        ' Setting Handled to True suppresses the key, so only letters, digits and whitespace are
        ' typed into the description.
        e.Handled = Not (WIC.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar)) Or WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar)) Or Char.IsWhiteSpace(e.KeyChar))
    End Sub

    Private Sub txtShortDescription_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtShortDescription.KeyPress
        e.Handled = Not (WIC.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar)) Or WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar)) Or Char.IsWhiteSpace(e.KeyChar))
    End Sub

    ''' <summary>
    ''' Drops the form's helper references when the dialog closes.
    ''' </summary>
    Private Sub frmAddAppointmentType_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        mTranslator = Nothing
        mResourceManager = Nothing
        mUtils = Nothing
        mBrokenRules = Nothing
    End Sub

#End Region

#Region " Declarations "

    ''' <summary>
    ''' Used as the caption and as the title passed to HandleException.
    ''' </summary>
    Private Const Title As String = "Add Appointment Type"

    Private mAgencyId As String
    Private mAppointmentTypes As WIC.Calendar.AppointmentTypes
    Private mTranslator As New DRALENIA.BPDS.DataAccess.Translator
    Private mResourceManager As WIC.Common.ResourceManager
    Private mUtils As WIC.Common.Utilities
    Private mBrokenRules As New DRALENIA.BPDS.Rules()

#End Region

End Class
