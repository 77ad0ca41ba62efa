' Collects a date range and week and day selections for one agency and clinic, and asks the
' calendar service to clear business days for them. It then shows the event log that the service
' returns. OK and Apply both run Verify first, then ask the user to confirm, and only then call
' ClearBusinessDays. OK then sets DialogResult to OK, while Apply keeps the form open and clears
' the week and day choices. Flag turns True once the service call has returned, so the caller can
' tell whether a clear actually ran.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.Forms.Form
Imports WIC.Common
Imports DRALENIA.BPDS.Rules
Imports DRALENIA.BPDS.Windows
Imports WIC.Windows.Common
Imports WIC.Security
Imports DRALENIA.BPDS.FormVerificationException
Imports WIC.Calendar
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS.DataAccess
Imports System.ComponentModel
Imports System.Threading

Public Class frmClearBusinessDays
    Inherits DRALENIA.BPDS.Windows.Forms.Form
    Implements WIC.Common.IReset

#Region "Local Parameters"
    Private mAgencyId As String
    Private mClinicId As String
    Private mClinicName As String
    Private mTranslator As New Translator
    Private mClassSchedules As New ClassSchedules
    Private mClassTypes As New ClassTypes
    Private mBrokenRules As New Rules
    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' Backs Flag. It stays False unless ClearBusinessDays gets a reply from the service.
    ''' </summary>
    Private mFlag As Boolean
    Private Const FormTitle As String = "Clear Business Days"
    ''' <summary>
    ''' Character code of the Enter key, which the KeyPress handler compares against Asc of the
    ''' typed character.
    ''' </summary>
    Private Const EnterKey As String = "13"
#End Region

#Region "Properties"
    ''' <summary>
    ''' AgencyId and ClinicId are passed to the service and to the log form, so both must be set
    ''' before OK or Apply is used.
    ''' </summary>
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property
    Public Property ClinicId() As String
        Get
            Return mClinicId
        End Get
        Set(ByVal Value As String)
            mClinicId = Value
        End Set
    End Property
    ''' <summary>
    ''' Must be set before the form loads, because Initialize copies it into the service site label.
    ''' </summary>
    Public Property ClinicName() As String
        Get
            Return mClinicName
        End Get
        Set(ByVal Value As String)
            mClinicName = Value
        End Set
    End Property
    Public Property Flag() As Boolean
        Get
            Return Me.mFlag
        End Get
        Set(ByVal Value As Boolean)
            mFlag = Value
        End Set
    End Property
#End Region

#Region "Methods"
    Private Sub Initialize()
        Try
            Me.Icon = mResourceManager.GetIcon(4045D)
            Me.Text = FormTitle
            lblWarningText.Text = mResourceManager.GetString(10243D)
            lblServiceSiteValue.Text = ClinicName
            lblServiceSiteValue.ForeColor = SystemColors.Highlight
            ' Both dates and their null labels start blank, so Verify rejects the form until the
            ' user picks dates.
            ctlDateRange.uccFrom.Text = ""
            ctlDateRange.uccTo.Text = ""
            ctlDateRange.uccFrom.NullDateLabel = ""
            ctlDateRange.uccTo.NullDateLabel = ""
            ctlDateRange.Select()
        Catch ex As System.Exception
            Throw (ex) 'NOSONAR
        End Try
    End Sub

    ''' <summary>
    ''' Checks every rule before throwing, so the user sees all problems at once. The start date
    ''' must not be before today, and the end date must not be after one year from today. The end
    ''' date must not be before the start date, and at least one week and one day must be chosen.
    ''' For example, with an end date one day past today plus one year, the check on the end date
    ''' fails.
    ''' </summary>
    Private Sub Verify()
        Dim ex As Exception
        Try
            mBrokenRules.Clear()
            ClearHalo()

            If ctlDateRange.StartDate = Nothing Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", "Apply From Date"), "", "From")
            End If
            If ctlDateRange.StartDate <> Nothing Then
                If ctlDateRange.StartDate < Date.Today Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10155D), "", "FromDate")
                End If
            End If

            If ctlDateRange.EndDate = Nothing Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", "Apply To Date"), "", "To")
            End If
            If ctlDateRange.EndDate <> Nothing Then
                If ctlDateRange.EndDate > Date.Today.AddYears(1) Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10211D), "", "To")
                End If
            End If
            ' The order test runs only when both dates are set, so a missing date is reported
            ' once, by its own rule above.
            If Not ctlDateRange.EndDate = Nothing And Not ctlDateRange.StartDate = Nothing AndAlso ctlDateRange.EndDate < ctlDateRange.StartDate Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10210D), "", "To")
            End If
            If CtlWeeksSelection.SelectedWeeks = String.Empty Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10215D), "", "")
            End If
            If CtlDaysSelection.SelectedDays = String.Empty Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10216D), "", "")
            End If
        Catch ex
            mBrokenRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "") 'NOSONAR
        Finally
            ' Throwing here stops the caller before the confirmation box and the service call.
            If (mBrokenRules.Count > 0) Then Throw (New FormVerificationException(mBrokenRules))
        End Try
    End Sub

    Private Sub Reset() Implements WIC.Common.IReset.Reset
        CtlWeeksSelection.ClearAll()
        CtlDaysSelection.ClearAll()
    End Sub
    Private Sub ClearBusinessDays()
        Dim wEventLog As New Log
        Dim frmLog As New frmViewLog
        Dim ex As Exception
        Dim returnedXML As String
        Try
            ' An infinite timeout lets a clear over a long range finish instead of being cut off
            ' by the client.
            ServiceInstance.CalendarServices().Timeout = Timeout.Infinite
            returnedXML = ServiceInstance.CalendarServices().ClearBusinessDays(mAgencyId, mClinicId, ctlDateRange.StartDate, ctlDateRange.EndDate, CtlWeeksSelection.SelectedWeeks, CtlDaysSelection.SelectedDays)
            ' Set right after the service returns, before the log is parsed, so Flag is True even
            ' if showing the log fails.
            Flag = True
            ' Fills wEventLog from the XML the service returned, and its text becomes the log
            ' form's contents.
            mTranslator.fromXML((returnedXML), (wEventLog))
            frmLog.TextToDisplay = wEventLog.ToString
            frmLog.Text = "Event Log - " & Me.Text
            frmLog.CallingModule = CallingModuleTypeEnum.CalendarAdministration
            frmLog.CallingProcess = "A"
            frmLog.AgencyId = mAgencyId
            frmLog.ClinicId = mClinicId
            frmLog.ShowDialog()
        Catch ex
            Throw (ex) 'NOSONAR
        Finally
            ' Runs whether or not the log was shown, so the log form is released on every path.
            frmLog.Dispose()
            wEventLog = Nothing
        End Try
    End Sub


#End Region

#Region "Event Handlers"

    Private Sub frmClearBusinessDays_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        ' The help path is set before Initialize, outside its Try, and the cursor is put back in
        ' Finally even if setup fails.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.CASApp, HelpIntegration.MainExecutableModeEnum.Standalone)
        Try
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' If Verify throws, DialogResult is not set and the form stays open. If the user answers No,
    ''' DialogResult is still set to OK without any clear being done.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Cursor = Cursors.WaitCursor
        Try
            Verify()
            If MsgBox(lblWarningText.Text & ControlChars.NewLine & mResourceManager.GetString(10244D), Microsoft.VisualBasic.MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                ClearBusinessDays()
            End If
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Unlike OK, Apply leaves the form open so that more ranges can be cleared. After a confirmed
    ''' clear it resets only the week and day choices and keeps the dates.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Cursor = Cursors.WaitCursor
        Try
            Verify()
            If MsgBox(lblWarningText.Text & ControlChars.NewLine & mResourceManager.GetString(10244D), Microsoft.VisualBasic.MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                ClearBusinessDays()
                Reset()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Drops the helper objects when the form closes.
    ''' </summary>
    Private Sub frmClearBusinessDays_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        mResourceManager = Nothing
        mClassSchedules = Nothing
        mClassTypes = Nothing
    End Sub

    ''' <summary>
    ''' Pressing Enter runs the whole OK path, including validation and the confirmation prompt.
    ''' </summary>
    Private Sub frmClearBusinessDays_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles MyBase.KeyPress
        If Asc(e.KeyChar) = CDbl(EnterKey) Then
            btnOK_Click(sender, e)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' When the user picks a start date and no end date is set, the end date is set to the same
    ''' day. This gives a one-day range as the default.
    ''' </summary>
    Private Sub CtlDateRange_FromDateChanged() Handles ctlDateRange.FromDateChanged
        If ctlDateRange.StartDate <> Nothing And ctlDateRange.EndDate = Nothing Then
            ctlDateRange.EndDate = ctlDateRange.StartDate
        End If
    End Sub

End Class
