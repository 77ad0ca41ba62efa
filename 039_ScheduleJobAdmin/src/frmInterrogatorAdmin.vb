Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.BatchProcess
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports System.ComponentModel


Public Class frmInterrogatorAdmin

    'local constants/enums/structs
    Private Const FormTitle As String = "WIC End of Day Administration"
    Private Const LogTitle As String = "End of Day Bank Reconciliation"
    Private Const LogDateFrom As String = "Log Date Range From"
    Private Const LogDateTo As String = "Log Date Range To"

    'local memebers
    Private mBatchProcessStatus As New WIC.BatchProcess.BatchProcessStatus()


    ''' <summary>
    ''' Collects every failed check into Rules and reports them together as one
    ''' FormVerificationException, so a caller sees all date errors at once.
    ''' </summary>
    Private Sub Verify()

        Dim Rules As _
            New Rules()
        Dim oRes As New WIC.Common.ResourceManager()

        Try

            'check the lower boundary
            'As part of PBI 23277, when a date range is not specified
            'do not put an input box in the error summary list.
            If CtlDateRange.StartDate = DateTime.MinValue Then
                'flag the error summary
                Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Validation, oRes.GetString(CInt(MessageEnum.ControlNotSet)).Replace("{Control Label}", LogDateFrom), "", "From")
            ElseIf CtlDateRange.StartDate > Date.Today Then
                ' Date.Today is midnight, so any value after the start of today, including a time
                ' later today, counts as in the future.
                Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Validation, oRes.GetString(CInt(MessageEnum.ControlGreaterThanSystemDate)), "", "From")
            Else
                'no action
            End If
            'check the upper boundary
            'As part of PBI 23277, when a date range is not specified
            'do not put an input box in the error summary list.
            If CtlDateRange.EndDate = DateTime.MinValue Then
                'flag the error summary
                Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Validation, oRes.GetString(CInt(MessageEnum.ControlNotSet)).Replace("{Control Label}", LogDateTo), "", "To")
            ElseIf CtlDateRange.EndDate > Date.Today Then
                ' Same message as the From check; the last argument tells the two entries apart.
                Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Validation, oRes.GetString(CInt(MessageEnum.ControlGreaterThanSystemDate)), "", "To")
            Else
                'no action

            End If

            'Compare the 'From' date against the 'TO' date
            'If From date is greater than the 'TO' date then
            'flag the error summary
            'Added condition so the error msg only displays once in the error sumary list
            If (CtlDateRange.StartDate <> DateTime.MinValue And CtlDateRange.EndDate <> DateTime.MinValue) Then
                ' Reached only when both dates are set, so an unset date reports only its own "not
                ' set" error. Equal dates pass, allowing a one-day range.
                If CtlDateRange.StartDate > CtlDateRange.EndDate Then
                    Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Validation, oRes.GetString(CInt(MessageEnum.ControlGreaterThan)), "", "From")
                End If
            End If

        Catch excep As Exception
            ' An unexpected error during the checks is added to Rules instead of being thrown as
            ' is, so it still ends as a FormVerificationException.
            Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Validation, excep.Message, "", "")
        Finally
            If Rules.Count > 0 Then
                Throw New FormVerificationException(Rules)
            End If

            oRes = Nothing

        End Try
    End Sub
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub
#End Region

    Private Sub SetControls()

        Try
            ' Blanks both date boxes so the range starts unset and the user must pick both dates
            ' before Verify passes.
            CtlDateRange.uccFrom.Text = CStr("")
            CtlDateRange.uccFrom.NullDateLabel = CStr("")

            CtlDateRange.uccTo.Text = CStr("")
            CtlDateRange.uccTo.NullDateLabel = CStr("")

            ' View is the default, so Apply never purges unless Purge Log is chosen on purpose.
            rdoViewLog.Checked = True


        Catch excep As Exception

            Throw excep

        End Try
    End Sub

    Private Sub frmInterrogatorAdmin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        ' The help file is looked up one folder above the application base directory.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & "..\help\JobAdmn.chm"
        Dim oRes As WIC.Common.ResourceManager = New WIC.Common.ResourceManager()
        Try

            Me.Icon = oRes.GetIcon(WindowsFormsApplicationID.ScheduleJobAdminApp)
            Me.Text = FormTitle
            SetControls()

        Catch excep As Exception

            HandleException(excep, Me.Text)

        Finally
            oRes = Nothing

            Me.Cursor = Cursors.Default

        End Try
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click

        Me.Cursor = Cursors.WaitCursor

        Dim oTrans As New DRALENIA.BPDS.DataAccess.Translator()
        Dim oRes As New WIC.Common.ResourceManager

        Try
            ' Throws on any invalid date, skipping both service calls; HandleException then shows
            ' the error.
            Verify()


            If rdoViewLog.Checked Then

                ' Call BPS web methods and render screen
                Dim bpLogMessages As New BatchProcessLogMessages()
                Dim xmlDoc As String
                Dim frmViewLog As New WIC.Windows.Common.frmViewLog()

                'Shouldn't have to pass in a blank string here
                xmlDoc = ServicesInstance.BatchProcessService.GetBatchProcessLogMessages("", CtlDateRange.StartDate, CtlDateRange.EndDate)

                'Renders the form...
                oTrans.fromXML(xmlDoc, CObj(bpLogMessages))

                ' An empty result shows a "no records" message instead of a blank window.
                If bpLogMessages.Count > 0 Then
                    frmViewLog.TextToDisplay = bpLogMessages.GetFormattedLogMessage().ToString()
                Else
                    frmViewLog.TextToDisplay = oRes.GetString(MessageEnum.NoLogRecordsMessage)
                End If

                frmViewLog.Text = LogTitle
                frmViewLog.CallingModule = WIC.Common.CallingModuleTypeEnum.ScheduleJobAdminApp
                frmViewLog.ShowDialog()
                frmViewLog.Dispose()
            End If

            If rdoPurgeLog.Checked Then
                ServicesInstance.BatchProcessService.PurgeBatchProcessLogMessages("", _
                    CtlDateRange.StartDate, _
                    CtlDateRange.EndDate)

                ' Shown only when the purge call returned without an exception.
                MsgBox(oRes.GetString(MessageEnum.DataPurged), MsgBoxStyle.Exclamation)

            End If

        Catch excep As Exception

            HandleException(excep, Me.Text)

        Finally

            Me.Cursor = Cursors.Default
            oTrans = Nothing
            oRes = Nothing

        End Try
    End Sub

    Private Sub frmInterrogatorAdmin_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        mBatchProcessStatus = Nothing
    End Sub
End Class
