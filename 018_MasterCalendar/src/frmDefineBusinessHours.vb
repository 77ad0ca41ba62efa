' Collects a date range, a start and end time, week and day selections and an overwrite choice for
' one clinic, checks them, and sends them to the calendar service. Verify gathers every broken
' rule into mBrokenRules and throws them together in one FormVerificationException.
' SaveBusinessHours runs Verify again, calls the service, turns the returned XML into a log and
' shows that log in a dialog. OK and Apply both run Verify then SaveBusinessHours. Apply also
' reinitializes the owning calendar form and clears the week and day choices so another set can be
' entered. AgencyId, ClinicId and ClinicName should be set before the form loads: Load displays
' ClinicName, and the save sends both ids.
Imports WIC.Common
Imports WIC.ServiceAgents
Imports WIC.Windows.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess


Public Class frmDefineBusinessHours
    Inherits DRALENIA.BPDS.Windows.Forms.Form
    Implements WIC.Common.IReset


#Region "Properties"
    ' The agency id
    Private mAgencyId As String
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    ' The clinic id
    Private mClinicId As String
    Public Property ClinicId() As String
        Get
            Return mClinicId
        End Get
        Set(ByVal Value As String)
            mClinicId = Value
        End Set
    End Property

    ' The clinic name
    Private mClinicName As String
    Public Property ClinicName() As String
        Get
            Return mClinicName
        End Get
        Set(ByVal Value As String)
            mClinicName = Value
        End Set
    End Property

    ' The broken rules
    Private mBrokenRules As New Rules

    ' The translator
    Private mTranslator As New Translator

    ' A flag that tells the caller if the save was sucessully
    Private mFlag As Boolean
    ''' <summary>
    ''' Becomes True only after the service call and the XML translation both succeed, and nothing
    ''' here sets it back to False, so it stays True after any successful Apply.
    ''' </summary>
    Public Property Flag() As Boolean
        Get
            Return mFlag
        End Get
        Set(ByVal Value As Boolean)
            mFlag = Value
        End Set
    End Property

#End Region

#Region "Constants"

    Private Const FormTitle As String = "Define Business Hours"
    ''' <summary>
    ''' Compared with Asc of the pressed key, which converts the string to the number 13 (carriage
    ''' return), so pressing Enter matches.
    ''' </summary>
    Private Const EnterKey As String = "13"

#End Region

#Region "Methods"
    ''' <summary>
    ''' Leaves the date range and the times in place, so after Apply the user can pick other weeks
    ''' and days for the same dates and hours.
    ''' </summary>
    Private Sub Reset() Implements WIC.Common.IReset.Reset
        CtlWeeksSelection.ClearAll()
        CtlDaysSelection.ClearAll()
        chkOverwrite.Checked = False
    End Sub

    Private Sub Initialize()
        Try
            lblServiceSiteValue.Text = ClinicName
            lblServiceSiteValue.ForeColor = SystemColors.Highlight
            ' Together with clearing the text in Load, this makes both date pickers start blank,
            ' so Verify reports them as missing until they are filled.
            CtlDateRange.uccFrom.NullDateLabel = ""
            CtlDateRange.uccTo.NullDateLabel = ""
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Every check runs even after an earlier one fails, so a single exception carries all broken
    ''' rules. An unexpected exception is added as one more rule using its message. The last
    ''' argument of each Add is the tag of the field the rule concerns.
    ''' </summary>
    Private Sub Verify()
        Dim mResourceManager As New WIC.Common.ResourceManager
        Dim mStartTime, mEndTime As DateTime

        ' Nothing for a DateTime is DateTime.MinValue, and a time that never parses keeps that
        ' value for the comparison further down.
        mStartTime = Nothing
        mEndTime = Nothing

        Try

            Dim s As String

            ' Clear any previous broken rules
            mBrokenRules.Clear()
            ClearHalo()


            ' Verify fields are entered
            If CtlDateRange.StartDate = Nothing Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", "Apply From Date"), "", "From")
            End If
            If CtlDateRange.StartDate <> Nothing Then
                ' Now.Date has no time part, so a start date of today passes and yesterday fails.
                If CtlDateRange.StartDate < Now.Date Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10155D), "", "From")
                End If
            End If
            If CtlDateRange.EndDate = Nothing Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", "Apply To Date"), "", "To")
            End If
            If CtlDateRange.EndDate <> Nothing Then
                ' On a given day D, an end date of D plus one year passes, and one day later
                ' fails.
                If CtlDateRange.EndDate > Now.Date.AddYears(1) Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10211D), "", "To")
                End If
            End If
            ' This check runs only when both dates are present. Equal dates pass and give a
            ' one-day range.
            If CtlDateRange.EndDate <> Nothing And CtlDateRange.StartDate <> Nothing Then
                If CtlDateRange.EndDate < CtlDateRange.StartDate Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10210D), "", "To")
                End If
            End If

            ' Empty raw text counts as missing only while the editor is enabled. Otherwise control
            ' falls to the Else branch and the formatted Value is checked there.
            If umeStart.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim = String.Empty And umeStart.Enabled = True Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", "Start Time"), "", "StartTime")
            Else
                ' Validate time values
                s = umeStart.Value
                ' Values of five characters or fewer skip all checks. A blank hour and minute part
                ' counts as missing. A length other than 8 counts as a bad format. An 8-character
                ' value such as "09:30 AM" is parsed with CType, and a parse failure is also a bad
                ' format.
                If s.Length > 5 Then
                    If (s.Substring(0, 5).Replace(":", "").Trim = "") Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", "Start Time"), "", "StartTime")
                    ElseIf s.Length <> 8 Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10225D), "", "StartTime")
                    Else
                        Try
                            mStartTime = CType(s, Date)
                        Catch ex As Exception
                            mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10225D), "", "StartTime")
                        End Try
                    End If
                End If
            End If

            If umeEnd.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim = String.Empty And umeEnd.Enabled = True Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", "End Time"), "", "EndTime")
            Else
                ' Validate time values
                s = umeEnd.Value
                ' Follows the same steps as the start time but without the length check, so any
                ' value longer than five characters that CType can parse is accepted.
                If s.Length > 5 Then
                    If (s.Substring(0, 5).Replace(":", "").Trim = "") Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", "End Time"), "", "EndTime")
                    Else
                        Try
                            mEndTime = CType(s, Date)
                        Catch ex As Exception
                            mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10225D), "", "EndTime")
                        End Try
                    End If
                End If
            End If

            ' Runs if either time parsed. If only the start parsed, the end is still MinValue and
            ' so is earlier, which adds this rule. If only the end parsed, no rule is added.
            ' "09:00 AM" to "05:00 PM" passes.
            If mEndTime <> Nothing Or mStartTime <> Nothing Then
                If mEndTime < mStartTime Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10226D), "", "EndTime")
                End If
            End If

            ' An empty string from a selection control means nothing was chosen.
            If CtlWeeksSelection.SelectedWeeks = String.Empty Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10215D), "", "")
            End If

            If CtlDaysSelection.SelectedDays = String.Empty Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10216D), "", "")
            End If

        Catch ex As Exception
            mBrokenRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            ' Throwing inside Finally replaces any normal exit. The rules stay in mBrokenRules
            ' until the next Verify clears them.
            mResourceManager = Nothing

            If mBrokenRules.Count > 0 Then
                Throw New FormVerificationException(mBrokenRules)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Calls Verify itself, so a failed check throws before the service is ever contacted. Times go
    ''' to the service through Utilities.ConvertTimeToString, and the weeks and days go as the
    ''' controls' selection strings.
    ''' </summary>
    Private Sub SaveBusinessHours()
        Dim oLog As WIC.Common.Log = New WIC.Common.Log
        Dim oEventLog As WIC.Windows.Common.frmViewLog = New WIC.Windows.Common.frmViewLog

        Dim mResultsXml As String
        Dim blnOverwrite As Boolean = False

        Try
            'Verify input.
            Verify()

            If chkOverwrite.Checked Then
                blnOverwrite = True
            End If

            mResultsXml = ServiceInstance.CalendarServices.DefineBusinessHours(AgencyId, ClinicId, CtlDateRange.StartDate, CtlDateRange.EndDate, _
            Utilities.ConvertTimeToString(umeStart.Value), Utilities.ConvertTimeToString(umeEnd.Value), CtlWeeksSelection.SelectedWeeks, CtlDaysSelection.SelectedDays, blnOverwrite)

            ' Fills oLog from the service result. Flag is set only if this translation does not
            ' throw.
            mTranslator.fromXML(mResultsXml, oLog)
            mFlag = True

            'Display event log
            oEventLog.TextToDisplay = oLog.ToString
            oEventLog.Text = "Event Log - " + MyBase.Text
            oEventLog.CallingModule = CallingModuleTypeEnum.CalendarForm
            oEventLog.CallingProcess = "5"
            oEventLog.AgencyId = Me.mAgencyId
            oEventLog.ClinicId = Me.mClinicId
            ' Shown modally, so the save does not return until the user closes the log. The
            ' Finally then disposes it.
            oEventLog.ShowDialog()

        Catch ex As Exception
            ' Errors go up to the button handler that called this, which reports them through
            ' HandleException.
            Throw ex
        Finally
            oLog = Nothing
            oEventLog.Dispose()
        End Try

    End Sub

#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' Load errors are reported through HandleException rather than stopping the form from opening.
    ''' </summary>
    Private Sub frmDefineBusinessHours_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        'Set the help namespace
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() + _
         WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.TabletPC, _
         WIC.Common.HelpIntegration.MainExecutableModeEnum.Windows)

        Dim mResourceManager As New WIC.Common.ResourceManager
        Try
            MyBase.Text = FormTitle
            Initialize()
            ' Clears any date text so both pickers start empty.
            CtlDateRange.uccFrom.Text = ""
            CtlDateRange.uccTo.Text = ""
            btnApply.Focus()
        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            mResourceManager = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Verify()
            SaveBusinessHours()
            ' Setting DialogResult closes the dialog only after a successful save. On failure the
            ' form stays open with the user's input.
            Me.DialogResult = DialogResult.OK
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
            SaveBusinessHours()
            ' The form must be shown with a frmBuildMasterCalendar as its Owner. Otherwise this
            ' cast fails after the save has already been made, and the error is only reported.
            DirectCast(Me.Owner, MasterCalendar.frmBuildMasterCalendar).Initialize()
            Me.Reset()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub frmDefineBusinessHours_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        mBrokenRules = Nothing
        mTranslator = Nothing
    End Sub

    Private Sub frmDefineBusinessHours_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If Asc(e.KeyChar) = EnterKey Then
            ' Enter takes the same verify-and-save path as the OK button.
            btnOK_Click(sender, e)
        End If
    End Sub

    Private Sub umeEnd_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles umeEnd.Enter
        ' Selecting all on entry lets typed digits replace the whole time rather than insert into
        ' it.
        umeEnd.SelectAll()
    End Sub

    Private Sub umeStart_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles umeStart.Enter
        umeStart.SelectAll()
    End Sub

    ''' <summary>
    ''' Choosing a from date while the to date is empty copies it to the to date, giving a one-day
    ''' range. A to date that is already set is left alone.
    ''' </summary>
    Private Sub CtlDateRange_FromDateChanged() Handles CtlDateRange.FromDateChanged
        If CtlDateRange.StartDate <> Nothing And CtlDateRange.EndDate = Nothing Then
            CtlDateRange.EndDate = CtlDateRange.StartDate
        End If
    End Sub

#End Region


End Class
