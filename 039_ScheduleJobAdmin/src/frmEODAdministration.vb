' Administers the WICEOD end-of-day batch job: it shows whether the job is scheduled, completed or
' has errors, adds it to or removes it from the schedule, and views or purges its log messages
' over a date range. On load, the job status comes back from the batch process service as XML, is
' translated into mBatchProcessStatus, and SetControls writes it into the labels. The radio
' handlers clear the date range and enable it only for the two log options. Apply runs Verify,
' which throws if any rule is broken, and then makes the service call for the selected option.
' Verify and Apply both read the displayed "No" in lblScheduledValue to decide whether adding to
' the schedule is needed.
Imports WIC.Utilities
Imports WIC.Security
Imports WIC.Common
Imports WIC.BatchProcess
Imports WIC.Windows.Common

Public Class frmEODAdministration
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Window title, set during load.
    ''' </summary>
    Private Const FormTitle As String = "WIC End of Day Administration"
    ''' <summary>
    ''' Title of the log viewer window opened from Apply.
    ''' </summary>
    Private Const LogTitle As String = "End of Day Bank Reconciliation"
    Private Const LabelModeAdd As String = "End of Day has been added to the schedule"
    Private Const LabelModeEdit As String = "End of Day has been removed from the schedule"
    ''' <summary>
    ''' Label text substituted for {Control Label} in message 10032 when the start date is missing.
    ''' </summary>
    Private Const LogDateFrom As String = "Log Date Range From"
    Private Const LogDateTo As String = "Log Date Range To"

    ''' <summary>
    ''' Filled from the service XML during load and read only by SetControls.
    ''' </summary>
    Private mBatchProcessStatus As New BatchProcessStatus
    ''' <summary>
    ''' Collects validation errors for one Apply; Verify clears it first so errors from an earlier
    ''' attempt do not carry over.
    ''' </summary>
    Private mBrokenRules As DRALENIA.BPDS.Rules = New DRALENIA.BPDS.Rules
    Private mResourceManager As New ResourceManager

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Blanks both the text and the null-date label of each end of the range, so dates typed for
    ''' one option do not carry over to another.
    ''' </summary>
    Private Sub ClearDate()
        Try
            CtlDateRange.uccFrom.Text = ""
            CtlDateRange.uccFrom.NullDateLabel = ""
            CtlDateRange.uccTo.Text = ""
            CtlDateRange.uccTo.NullDateLabel = ""
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    Private Sub SetControls()
        Try
            rdoAddToSchedule.Checked = True
            ClearDate()
            If rdoViewLog.Checked Or rdoPurgeLog.Checked Then
                CtlDateRange.Enabled = True
                CtlDateRange.uccFrom.Text = ""
            Else
                CtlDateRange.Enabled = False
            End If

            If Not mBatchProcessStatus Is Nothing Then
                If mBatchProcessStatus.HasScheduled = True Then
                    lblScheduledValue.Text = "Yes"
                    ' Keeps the text of LastTranDate up to and including its first space, so a
                    ' value such as "A B" shows "A ". If there is no space, InStr returns 0 and
                    ' Mid with length 0 yields an empty label.
                    lblStatusValue.Text = Mid(CStr(mBatchProcessStatus.LastTranDate), 1, InStr(CStr(mBatchProcessStatus.LastTranDate), " ", CompareMethod.Text))
                Else
                    lblScheduledValue.Text = "No"
                    lblStatusText.Visible = False
                    lblStatusValue.Text = "Last "
                End If
                If mBatchProcessStatus.HasCompleted = True Then
                    lblCompletedValue.Text = "Yes"
                Else : lblCompletedValue.Text = "No"
                End If

                If mBatchProcessStatus.HasErrors = True Then
                    lblErrorsValue.Text = "Yes"
                Else : lblErrorsValue.Text = "No"
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Asks the service whether a conflicting process exists. The reply is translated into a
    ''' string, and any non-blank value counts as a conflict. That value replaces {Control Label} in
    ''' message 10421, and the rule is tagged "ContactDate".
    ''' </summary>
    Private Sub CheckProcessConflict()
        Dim webDateValue As String = String.Empty

        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Try
            Dim xmlString As String = ServicesInstance.BatchProcessService().IsAnyConflictFound("WICEOD")
            translator.fromXML(xmlString, webDateValue)
            If webDateValue.Trim <> String.Empty Then
                Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ERROR, mResourceManager.GetString(10421).Replace("{Control Label}", webDateValue), "", "ContactDate")
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Checks each end for a missing or future date and tags the error to "From" or "To". The order
    ''' check runs only when both ends are set. For example, a start later than the end adds message
    ''' 10012 on "From", even when both dates are in the past.
    ''' </summary>
    Private Sub DateValidation()
        Try
            If CtlDateRange.StartDate = Nothing Then
                Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ERROR, mResourceManager.GetString(10032).Replace("{Control Label}", LogDateFrom), "", "From")
            ElseIf CtlDateRange.StartDate > Date.Today Then
                Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ERROR, mResourceManager.GetString(10005), "", "From")
            End If

            If CtlDateRange.EndDate = Nothing Then
                Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ERROR, mResourceManager.GetString(10032).Replace("{Control Label}", LogDateTo), "", "To")
            ElseIf CtlDateRange.EndDate > Date.Today Then
                Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ERROR, mResourceManager.GetString(10005), "", "To")
            End If
            If CtlDateRange.StartDate <> Nothing And CtlDateRange.EndDate <> Nothing Then
                If CtlDateRange.StartDate > CtlDateRange.EndDate Then
                    Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ERROR, mResourceManager.GetString(10012), "", "From")
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Returns the service's Boolean answer as text, so callers compare against "True" or "False".
    ''' </summary>
    Private Function IsJobAlreadyRunning() As String
        Dim Result As Boolean = False
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Try
            Dim webResult As String = ServicesInstance.BatchProcessService().HasProcessScheduled("WICEOD")
            translator.fromXML(webResult, Result)
            IsJobAlreadyRunning = CStr(Result)
        Catch ex As Exception
            Throw ex
        Finally
            translator = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Exceptions from the checks are recorded as a rule carrying the exception message. The
    ''' Finally block then throws FormVerificationException whenever any rule exists, so a failed
    ''' check and a broken rule both stop Apply the same way.
    ''' </summary>
    Private Sub Verify()
        Try
            Me.mBrokenRules.Clear()
            Me.ClearHalo()
            ' The conflict check uses the same condition Apply uses to schedule, so it runs only
            ' when a scheduling call will actually be made.
            If rdoAddToSchedule.Checked = True AndAlso lblScheduledValue.Text.Trim = "No" Then
                Me.CheckProcessConflict()
            End If
            If rdoViewLog.Checked = True Then
                Me.DateValidation()
            End If
            If rdoPurgeLog.Checked = True Then
                Me.DateValidation()
            End If
        Catch ex As Exception
            Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ERROR, ex.Message, "", "")
        Finally
            If Me.mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(Me.mBrokenRules)
            End If
        End Try
    End Sub

#End Region

#Region " Control Events "
    ''' <summary>
    ''' Shows the wait cursor, points help at a file relative to the application base directory,
    ''' then loads the status before filling the labels. Failures go to HandleException, and the
    ''' cursor is restored in every case.
    ''' </summary>
    Private Sub frmEODAdministration_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Me.HelpProvider1.HelpNamespace = _
                AppDomain.CurrentDomain.BaseDirectory() & _
                "..\help\JobAdmn.chm"
        Dim xmlString As String
        Dim resourceManager As New ResourceManager
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Try
            Me.Icon = resourceManager.GetIcon(4030)
            Me.Text = FormTitle

            xmlString = ServicesInstance.BatchProcessService().GetBatchProcessStatus("WICEOD")
            translator.fromXML(xmlString, mBatchProcessStatus)
            SetControls()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            resourceManager = Nothing
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Me.Cursor = Cursors.WaitCursor
        Dim xmlString As String
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Dim resourceManager As New ResourceManager
        Dim frmEODCheckList As New frmEOMCheckList
        Try
            ' Verify throws when any rule is broken, so none of the service calls below run unless
            ' validation passed. HandleException then receives the verification exception.
            Verify()
            ' When the job already shows "Yes", choosing Add makes no service call.
            If rdoAddToSchedule.Checked = True And lblScheduledValue.Text.Trim = "No" Then
                ServicesInstance.BatchProcessService().SaveScheduledJobControl("WICEOD", True, False)
            End If
            If rdoRemovefromSchedule.Checked Then
                ServicesInstance.BatchProcessService().SaveScheduledJobControl("WICEOD", False, False)
            End If
            If rdoViewLog.Checked Then
                Using frmViewLog As New WIC.Windows.Common.frmViewLog
                    Dim logMessages As New WIC.BatchProcess.BatchProcessLogMessages
                    ' Both dates have passed DateValidation at this point, since Verify checks
                    ' them for this option.
                    xmlString = ServicesInstance.BatchProcessService().GetBatchProcessLogMessages("WICEOD", CtlDateRange.StartDate, CtlDateRange.EndDate)
                    translator.fromXML(xmlString, logMessages)
                    ' An empty result shows resource message 20043 instead of a blank window.
                    If logMessages.Count > 0 Then
                        frmViewLog.TextToDisplay = logMessages.GetFormattedLogMessage().ToString()
                    Else
                        frmViewLog.TextToDisplay = resourceManager.GetString(20043)
                    End If
                    frmViewLog.Text = LogTitle
                    frmViewLog.CallingModule = WIC.Common.CallingModuleTypeEnum.ScheduleJobAdmin
                    frmViewLog.ShowDialog()
                End Using
            End If
            If rdoPurgeLog.Checked Then
                ' Purges the WICEOD log messages for the validated range, then confirms with
                ' message 20042.
                ServicesInstance.BatchProcessService().PurgeBatchProcessLogMessages("WICEOD", CtlDateRange.StartDate, CtlDateRange.EndDate)
                MsgBox(resourceManager.GetString(20042), MsgBoxStyle.Exclamation)
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both on the radio losing its check and on the one gaining it, so
    ''' ClearDate runs twice per switch. Only the newly checked radio sets Enabled. The two schedule
    ''' options disable the date range.
    ''' </summary>
    Private Sub rdoAddToSchedule_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoAddToSchedule.CheckedChanged
        Try
            ClearDate()
            If rdoAddToSchedule.Checked Then
                CtlDateRange.Enabled = False
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub rdoRemovefromSchedule_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoRemovefromSchedule.CheckedChanged
        Try
            ClearDate()
            If rdoRemovefromSchedule.Checked Then
                CtlDateRange.Enabled = False
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The log options enable the date range because Verify requires both dates for viewing and
    ''' purging.
    ''' </summary>
    Private Sub rdoViewLog_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoViewLog.CheckedChanged
        Try
            ClearDate()
            If rdoViewLog.Checked Then
                CtlDateRange.Enabled = True
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub rdoPurgeLog_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoPurgeLog.CheckedChanged
        Try
            ClearDate()
            If rdoPurgeLog.Checked Then
                CtlDateRange.Enabled = True
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region
End Class
