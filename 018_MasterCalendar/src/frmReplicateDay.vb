' Dialog that copies one source day's calendar for a clinic onto a chosen range of days, filtered
' by selected weeks and days. The caller sets SourceDate, AgencyId, ClinicId and ClinicName before
' showing it. Load uses SourceDate and ClinicName for the title and label, and defaults the range
' to today through one year ahead. OK, Apply and the Enter key all run Verify first, which throws
' when any rule fails, and only then DisplayLog, which calls the calendar service and shows the
' log it returns. OK then disposes the form, while Apply calls Reset so another replication can be
' entered.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports RALRIVEL.ServiceAgents.ServiceClient
Imports RALRIVEL.ServiceAgents
Imports RALRIVEL.LocalCache
Imports RALRIVEL.Common
Imports RALRIVEL.Calendar
Imports RALRIVEL.Reporting

Public Class frmReplicateDay
    Inherits DRALENIA.BPDS.Windows.Forms.Form
    Implements WIC.Common.IReset


#Region "Private Member Variables"
    ''' <summary>
    ''' Day whose schedule is copied; it is shown in the window title and passed to the service as
    ''' the source.
    ''' </summary>
    Private mSourceDate As DateTime
    Private mAgencyId As String
    Private mClinicId As String
    Private mClinicName As String
    Private mResourcemanager As New ResourceManager
    Private mAppointmentResources As New AppointmentResources
    ''' <summary>
    ''' Reused by every Verify call and cleared at its start, so failures from an earlier click do
    ''' not carry over.
    ''' </summary>
    Private mBrokenrules As New Rules
    ''' <summary>
    ''' Load replaces the {Month} placeholder with the formatted source date.
    ''' </summary>
    Private Const FormTitle As String = "Replicate Day to New Days - {Month}"
    Private Const EventLogTitle As String = "Event Log - Replicate Day to New Days"
    ''' <summary>
    ''' Compared with Asc of the typed key. VB converts the string, so it matches character code 13,
    ''' the carriage return sent by Enter.
    ''' </summary>
    Private Const EnterKey As String = "13"
#End Region

    Public Property SourceDate() As DateTime
        Get
            Return mSourceDate
        End Get
        Set(ByVal Value As DateTime)
            mSourceDate = Value
        End Set
    End Property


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
            Return (mClinicId)
        End Get
        Set(ByVal Value As String)
            mClinicId = Value
        End Set
    End Property

    Public Property ClinicName() As String
        Get
            Return mClinicName
        End Get
        Set(ByVal Value As String)
            mClinicName = Value
        End Set
    End Property

    ''' <summary>
    ''' Restores the defaults Load sets, today to one year ahead, and empties both selections. Apply
    ''' calls it after a successful run so the next replication starts clean.
    ''' </summary>
    Public Sub Reset() Implements WIC.Common.IReset.Reset
        CtlDateRange.StartDate = Date.Today
        CtlDateRange.EndDate = Date.Today.AddYears(1)
        CtlDaysSelection.ClearAll()
        CtlWeeksSelection.ClearAll()
    End Sub

    ''' <summary>
    ''' Sends the replication request and shows the service's result. It runs only after Verify has
    ''' passed, so both selections are non-empty and the range lies within the allowed window.
    ''' </summary>
    Private Sub DisplayLog()

        Dim mfrmLog As New WIC.Windows.Common.frmViewLog
        Dim mobjLogfile As New WIC.Common.Log
        Dim mstrReturn As String
        Dim mstrSelectedDays As String = String.Empty
        Dim mstrSelectedWeeks As String = String.Empty
        Dim mobjtranslator As New Translator

        Try
            ' Drops the last character of each selection string before sending, so a value of
            ' "1,3," is sent as "1,3". The length checks stop Substring from failing on an empty
            ' string.
            If CtlWeeksSelection.SelectedWeeks.Length > 0 Then mstrSelectedWeeks = CtlWeeksSelection.SelectedWeeks.Substring(0, CtlWeeksSelection.SelectedWeeks.Length - 1)
            If CtlDaysSelection.SelectedDays.Length > 0 Then mstrSelectedDays = CtlDaysSelection.SelectedDays.Substring(0, CtlDaysSelection.SelectedDays.Length - 1)

            mstrReturn = WIC.ServiceAgents.ServiceInstance.CalendarServices.ReplicateBusinessDay(AgencyId, ClinicId, SourceDate, CtlDateRange.StartDate, CtlDateRange.EndDate, mstrSelectedWeeks, mstrSelectedDays)
            ' The service answers with XML, which Translator fills into the Log object. Its
            ' ToString text is what the dialog displays.
            mobjtranslator.fromXML(mstrReturn, CObj(mobjLogfile))
            mfrmLog.TextToDisplay = mobjLogfile.ToString
            mfrmLog.Text = EventLogTitle
            mfrmLog.CallingModule = CallingModuleTypeEnum.Clinic
            mfrmLog.CallingProcess = "9"
            mfrmLog.AgencyId = mAgencyId
            mfrmLog.ClinicId = mClinicId
            mfrmLog.ShowDialog()
        Catch ex As Exception
            ' Rethrows to the button handler, whose HandleException reports the failure. The
            ' Finally block still disposes the log window.
            Throw ex
        Finally
            mobjLogfile = Nothing
            mfrmLog.Dispose()
            mobjtranslator = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' Collects every failed rule rather than stopping at the first, then throws one
    ''' FormVerificationException holding them all. Callers rely on that throw to skip DisplayLog.
    ''' </summary>
    Private Sub Verify()
        Dim mResourceManager As New ResourceManager
        Try
            mBrokenrules.Clear()
            ClearHalo()
            ' An unset DateTime equals Nothing, which is DateTime.MinValue, so this detects an
            ' empty From field.
            If CtlDateRange.StartDate = Nothing Then
                mBrokenrules.Add(Rule.LevelTypeEnum.Halt, mResourceManager.GetString(10032).Replace("{Control Label}", "From Date"), "", "From")
            End If

            If CtlDateRange.StartDate <> Nothing AndAlso CtlDateRange.StartDate < Date.Today Then
                mBrokenrules.Add(Rule.LevelTypeEnum.Halt, mResourceManager.GetString(10135), "", "From")
            End If

            If CtlDateRange.EndDate = Nothing Then
                mBrokenrules.Add(Rule.LevelTypeEnum.Halt, mResourceManager.GetString(10032).Replace("{Control Label}", "To Date"), "", "To")
            End If

            If CtlDateRange.EndDate <> Nothing Then
                ' The end may be at most one year from today. For example, a To date one year and
                ' one day out adds rule 10211, while exactly one year passes.
                If CtlDateRange.EndDate > Date.Today.AddYears(1) Then
                    mBrokenrules.Add(Rule.LevelTypeEnum.Halt, mResourceManager.GetString(10211), "", "To")
                End If
            End If

            ' The order check runs only when both dates are set, so a missing date yields only its
            ' "required" message.
            If CtlDateRange.EndDate <> Nothing And CtlDateRange.StartDate <> Nothing Then
                If CtlDateRange.EndDate < CtlDateRange.StartDate Then
                    mBrokenrules.Add(Rule.LevelTypeEnum.Halt, mResourceManager.GetString(10210), "", "To")
                End If
            End If
            If CtlWeeksSelection.SelectedWeeks = String.Empty Then
                mBrokenrules.Add(Rule.LevelTypeEnum.Halt, mResourceManager.GetString(10215), "", "ServiceSiteOpen")
            End If
            If CtlDaysSelection.SelectedDays = String.Empty Then
                mBrokenrules.Add(Rule.LevelTypeEnum.Halt, mResourceManager.GetString(10216), "", "Days")
            End If

        Catch ex As Exception
            ' An unexpected error becomes a Halt rule, so it reaches the user through the same
            ' verification exception.
            mBrokenrules.Add(Rule.LevelTypeEnum.Halt, ex.Message, "", "")
        Finally
            mResourceManager = Nothing
            ' Throwing here covers both rule failures and caught errors. An empty Rules list lets
            ' the caller continue.
            If mBrokenrules.Count > 0 Then Throw New FormVerificationException(mBrokenrules)
        End Try
    End Sub

    Private Sub Initialize()
        lblServiceSiteValue.Text = ClinicName
        lblServiceSiteValue.ForeColor = System.Drawing.SystemColors.Highlight
    End Sub

    Private Sub frmReplicateDay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Me.Cursor = Cursors.WaitCursor
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.AlvadexClinicalHelp, HelpIntegration.MainExecutableModeEnum.Core)
        Dim mobjResourceManager As New ResourceManager
        Dim mstrSourceDate As New System.Text.StringBuilder
        Try
            Me.Icon = mobjResourceManager.GetIcon(4053)
            With mstrSourceDate
                ' Builds the title as the dictionary's month description, a space, the day, a
                ' comma and the year, with no space after the comma. For example, day 5 gives
                ' "<month> 5,<year>".
                .Append(Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.MonthValues, SourceDate.Month.ToString, False))
                .Append(" ")
                .Append(SourceDate.Day.ToString)
                .Append(",")
                .Append(SourceDate.Year.ToString)
            End With
            Me.Text = FormTitle.Replace("{Month}", mstrSourceDate.ToString)
            Initialize()
            CtlDateRange.StartDate = Date.Today
            CtlDateRange.EndDate = Date.Today.AddYears(1)
            ' Starts on Apply, which keeps the form open, rather than OK, which closes it.
            btnApply.Focus()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            mobjResourceManager = Nothing
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Verify()
            DisplayLog()
            ' Closes the dialog only after a successful replication. A verification or service
            ' error leaves it open with the user's entries intact.
            Me.Dispose()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Verify()
            DisplayLog()
            Reset()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub

    Private Sub frmReplicateDay_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Releases the form's helper objects when the window closes.
        mResourcemanager = Nothing
        mAppointmentResources = Nothing
        mBrokenrules = Nothing
    End Sub

    Private Sub frmReplicateDay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter acts as OK: it verifies, replicates and closes the form.
        If Asc(e.KeyChar) = EnterKey Then
            btnOK_Click(sender, e)
        End If
    End Sub

    Private Sub CtlDateRange_FromDateChanged() Handles CtlDateRange.FromDateChanged
        ' When a start date is picked and no end date exists, the end is set to the start, giving
        ' a one-day range that passes the order check.
        If CtlDateRange.StartDate <> Nothing And CtlDateRange.EndDate = Nothing Then
            CtlDateRange.EndDate = CtlDateRange.StartDate
        End If
    End Sub
End Class
