' Administers the scheduled batch job identified by "BIRS": it can add the job to the schedule,
' remove it, view its log for a date range, or purge that log. On load, the form reads the job's
' status from the batch process service into mBatchProcessStatus, and SetControls shows that
' status in labels. Apply first runs Verify, which rebuilds the shared mBrokenRules list and
' throws FormVerificationException when any rule is broken. Otherwise Apply sends the selected
' action to the service. The radio button handlers clear the date range and enable it only for the
' two log actions.
Imports WIC.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.BatchProcess
Imports WIC.Windows.Common
Imports WIC.Utilities
Imports WIC.Utilities.DateAndTime
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS.DataAccess
Partial Public Class frmBatchIssueAdministration

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Module Constants "
    Private Const FormTitle As String = "Batch Issue Resolution Administration"
    Private Const LogTitle As String = "Batch Issue Resolution Log"
    Private Const LabelModeAdd As String = "Batch Issue Resolution has been added to the schedule"
    Private Const LabelModeEdit As String = "Batch Issue Resolution has been removed from the schedule"
    ''' <summary>
    ''' Inserted into resource string 10032 in place of "{Control Label}", so the required-date
    ''' message names the missing bound.
    ''' </summary>
    Private Const LogDateFrom As String = "Log Date Range From"
    Private Const LogDateTo As String = "Log Date Range To"
#End Region

#Region " Module Variables "

    ''' <summary>
    ''' Filled from service XML in the Load handler and read by SetControls; it keeps the initial
    ''' status for the life of the form.
    ''' </summary>
    Private mBatchProcessStatus As New BatchProcessStatus
    '***************************************************************************************
    ' A list of rules that were broken.
    '***************************************************************************************    
    Private mBrokenRules As New Rules

    ''' <summary>
    ''' Used by the validation methods; the Load and Apply handlers declare their own local
    ''' ResourceManager, which hides this field inside those methods.
    ''' </summary>
    Private mResourceManager As New ResourceManager
#End Region


#Region " Private Methods "
    ''' <summary>
    ''' Blanks both the text and the null-date label of each date picker, so no date carries over
    ''' when the user switches actions.
    ''' </summary>
    Private Sub ClearDate()
        Try
            CtlDateRange.uccFrom.Text = String.Empty
            CtlDateRange.uccFrom.NullDateLabel = String.Empty
            CtlDateRange.uccTo.Text = String.Empty
            CtlDateRange.uccTo.NullDateLabel = String.Empty

        Catch ex As Exception

            Throw ex
        End Try
    End Sub

    Private Sub SetControls()

        Try
            ' Every load starts with the add option selected and with blank dates.
            rdoAddToSchedule.Checked = True
            ClearDate()
            ' The date range is usable only when a log option is selected.
            If rdoViewLog.Checked = True Or rdoPurgeLog.Checked = True Then
                CtlDateRange.Enabled = True
                CtlDateRange.uccFrom.Text = String.Empty
            Else
                CtlDateRange.Enabled = False
            End If

            'display record from database
            If Not mBatchProcessStatus Is Nothing Then
                If mBatchProcessStatus.HasScheduled Then
                    lblScheduledValue.Text = "Yes"
                    ' Keeps the text up to and including the first space, so a date followed by a
                    ' time shows only the date part; if there is no space, InStr gives 0 and the
                    ' label is empty.
                    lblStatusValue.Text = Mid(CStr(mBatchProcessStatus.LastTranDate), 1, InStr(CStr(mBatchProcessStatus.LastTranDate), " ", CompareMethod.Text))
                Else
                    lblScheduledValue.Text = "No"
                    lblStatusText.Visible = False
                    lblStatusValue.Text = "Last "
                End If

                If mBatchProcessStatus.HasCompleted Then
                    lblCompletedValue.Text = "Yes"
                Else
                    lblCompletedValue.Text = "No"
                End If

                If mBatchProcessStatus.HasErrors Then
                    lblErrorsValue.Text = "Yes"
                Else
                    lblErrorsValue.Text = "No"
                End If
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Asks the service whether anything conflicts with the job; the translator writes the reply
    ''' into result, and any non-blank text is treated as the conflicting item and put into message
    ''' 10717 as a broken rule.
    ''' </summary>
    Private Sub CheckProcessConflict()
        Dim result As String = String.Empty
        Dim mTranslator As New Translator
        Try
            Dim xmlResult As String
            xmlResult = ServicesInstance.BatchProcessService().IsAnyConflictFound("BIRS")
            mTranslator.fromXML(xmlResult, result)
            If result.Trim <> String.Empty Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Brief, mResourceManager.GetString(10717).Replace("{Control Label}", result), "", "ContactDate")
            End If
        Catch ex As Exception
            Throw ex

        End Try
    End Sub

    ''' <summary>
    ''' Checks each bound on its own: DateTime.MinValue means it was left empty and raises
    ''' required-message 10032, and a date after today raises 10005. Ordering is checked only when
    ''' both bounds are set; for example, a start of today and an end of yesterday breaks only rule
    ''' 10012, which is attached to From.
    ''' </summary>
    Private Sub DateValidation()

        Try
            If CtlDateRange.StartDate = System.DateTime.MinValue Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Brief, mResourceManager.GetString(10032).Replace("{Control Label}", LogDateFrom), "", "From")
            Else
                If CtlDateRange.StartDate > Date.Today Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Brief, mResourceManager.GetString(10005), "", "From")
                End If
            End If
            If CtlDateRange.EndDate = System.DateTime.MinValue Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Brief, mResourceManager.GetString(10032).Replace("{Control Label}", LogDateTo), "", "To")
            Else
                If CtlDateRange.EndDate > Date.Today Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Brief, mResourceManager.GetString(10005), "", "To")
                End If
            End If
            If CtlDateRange.StartDate <> System.DateTime.MinValue And CtlDateRange.EndDate <> System.DateTime.MinValue Then
                If CtlDateRange.StartDate > CtlDateRange.EndDate Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Brief, mResourceManager.GetString(10012), "", "From")
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Translates the service's XML reply into a Boolean and returns it as the text "True" or
    ''' "False", so a caller must compare strings rather than test a Boolean.
    ''' </summary>
    Private Function IsJobAlreadyRunning() As String
        Dim result As Boolean = False
        Dim mTranslator As New Translator
        Try
            Dim xmlResult As String
            xmlResult = ServicesInstance.BatchProcessService().HasProcessScheduled("BIRS")
            mTranslator.fromXML(xmlResult, result)
            Return CStr(result)
        Catch ex As Exception
            Throw ex
        Finally
            mTranslator = Nothing
        End Try
    End Function
    '**********************************************************************************************
    'Procedure:     Verify
    'Description:   Run the verification, adding failed rules to the list of broken rules
    '**********************************************************************************************
    Private Sub Verify()

        Try
            ' The list is emptied on each run, so errors from an earlier Apply do not carry into
            ' this one.
            mBrokenRules.Clear()
            ClearHalo()

            If rdoAddToSchedule.Checked = True Then
                ' The scheduled label's text serves as the scheduled flag; the conflict check runs
                ' only when the job is not yet scheduled.
                If lblScheduledValue.Text.Trim = "No" Then
                    CheckProcessConflict()
                End If
            End If
            If rdoViewLog.Checked = True Then
                DateValidation()
            End If
            If rdoPurgeLog.Checked = True Then
                DateValidation()
            End If

        Catch ex As Exception
            ' An exception raised inside a check becomes a broken rule carrying its message, so
            ' the caller still receives a single verification exception.
            mBrokenRules.Add(Rule.LevelTypeEnum.Brief, ex.Message, "", "")
        Finally
            ' Runs on both paths and throws whenever at least one rule is broken; this throw is
            ' how Verify reports failure to btnApply_Click.
            If mBrokenRules.Count > 0 Then
                Throw New FormVerificationException(mBrokenRules)
            End If
        End Try
    End Sub
#End Region

#Region " Control Event Handlers "

    Private Sub frmBatchIssueAdministration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim xmlResult As String
        Dim mResourceManager As ResourceManager
        Me.Cursor = Cursors.WaitCursor
        ' The help file is looked up in a help folder that sits beside the application's base
        ' directory, one level up.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\JobAdmn.chm"
        mResourceManager = New ResourceManager
        Dim mTranslator As New Translator
        Try
            Me.Icon = mResourceManager.GetIcon(4030)
            Me.Text = FormTitle
            xmlResult = ServicesInstance.BatchProcessService().GetBatchProcessStatus("BIRS")
            mTranslator.fromXML(xmlResult, mBatchProcessStatus)
            Call SetControls()
        Catch ex As Exception
            ' Any failure to fetch or translate the status is shown under the form title, and the
            ' Finally block still restores the cursor.
            HandleException(ex, Me.Text)
        Finally
            mResourceManager = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Me.Cursor = Cursors.WaitCursor
        Dim mBatchProcessLogMessage As BatchProcessLogMessages
        Dim mTranslator As New Translator
        Dim xmlResult As String
        Dim mResourceManager As New ResourceManager
        Dim frmViewLog As WIC.Windows.Common.frmViewLog = Nothing

        Try
            ' If any rule is broken, Verify throws, so none of the service calls below run and the
            ' error goes to HandleException.
            Verify()

            ' Adding is skipped when the label already shows the job as scheduled, so Apply does
            ' nothing for that option.
            If rdoAddToSchedule.Checked And lblScheduledValue.Text.Trim() = "No" Then
                ' The second argument is True here for adding and False in the remove call below;
                ' the third argument is False in both calls.
                ServicesInstance.BatchProcessService().SaveScheduledJobControl("BIRS", True, False)
            End If
            If rdoRemovefromSchedule.Checked Then
                ServicesInstance.BatchProcessService().SaveScheduledJobControl("BIRS", False, False)
            End If
            If rdoViewLog.Checked Then
                frmViewLog = New WIC.Windows.Common.frmViewLog
                mBatchProcessLogMessage = New BatchProcessLogMessages
                ' The dates have already passed DateValidation, so both bounds are set, neither is
                ' in the future, and start is not after end.
                xmlResult = ServicesInstance.BatchProcessService().GetBatchProcessLogMessages("BIRS", CtlDateRange.StartDate, CtlDateRange.EndDate)
                mTranslator.fromXML(xmlResult, mBatchProcessLogMessage)
                ' When the range holds no messages, the viewer shows resource text 20043 instead
                ' of an empty page.
                If mBatchProcessLogMessage.Count > 0 Then
                    frmViewLog.TextToDisplay = mBatchProcessLogMessage.GetFormattedLogMessage.ToString
                Else
                    frmViewLog.TextToDisplay = mResourceManager.GetString(20043)
                End If
                frmViewLog.Text = LogTitle
                frmViewLog.CallingModule = CallingModuleTypeEnum.Troubleshooting
                ' The viewer is modal, so the purge check below runs only after the user closes
                ' it.
                frmViewLog.ShowDialog()
            End If
            If rdoPurgeLog.Checked Then
                ServicesInstance.BatchProcessService().PurgeBatchProcessLogMessages("BIRS", CtlDateRange.StartDate, CtlDateRange.EndDate)
                ' The confirmation appears only if the purge call returned without throwing.
                MsgBox(mResourceManager.GetString(20042), MsgBoxStyle.Exclamation)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' The viewer is disposed whether it was shown or an exception stopped the method
            ' before it opened.
            If frmViewLog IsNot Nothing Then frmViewLog.Dispose()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub rdoAddToSchedule_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAddToSchedule.CheckedChanged
        Try
            ClearDate()
            ' CheckedChanged fires both for the option that loses its check and for the one that
            ' gains it; the Checked test means only the newly selected option sets Enabled, though
            ' both calls clear the dates.
            If rdoAddToSchedule.Checked = True Then
                CtlDateRange.Enabled = False
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub rdoRemovefromSchedule_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoRemovefromSchedule.CheckedChanged
        Try
            ClearDate()
            If rdoRemovefromSchedule.Checked = True Then
                ' Removing the job from the schedule needs no dates, so the range stays disabled.
                CtlDateRange.Enabled = False
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub rdoViewLog_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoViewLog.CheckedChanged
        Try
            ClearDate()
            If rdoViewLog.Checked = True Then
                ' Viewing the log needs a date range, so the range is enabled with blank dates
                ' that the user must fill before Apply.
                CtlDateRange.Enabled = True
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub rdoPurgeLog_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoPurgeLog.CheckedChanged
        Try
            ClearDate()
            If rdoPurgeLog.Checked = True Then
                ' Purging uses the same date range and the same DateValidation rules as viewing
                ' the log.
                CtlDateRange.Enabled = True
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

End Class
