' Shows the steps of a local reference data update while the work runs on a background thread.
' Load sets the current principal, creates LocalReferenceData with the reset flag from the
' constructor and starts a worker that calls RetrieveUpdates. The worker raises StatusChanged and
' LocalUpdateApplied; each handler re-invokes itself on the form's thread before touching
' controls. Each status marks the previous step's label done, bolds the next one and shows only
' its matching indicator. Complete closes the form, while a worker exception is logged and shown
' and then ends the application.
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Security
Imports WIC.ServiceAgents
Imports WIC.Shared.Security

Imports System.ComponentModel
Imports System.Threading

Public Class frmUpdateRefData

#Region "Constants"

    ''' <summary>
    ''' Appended to a step's label when that step finishes; Complete appends it to lblWritingFiles.
    ''' </summary>
    Public Const COMPLETE_TEXT As String = " ... Done!"
    'waiting 1/4 of a second between labels allows user to actually see multiple updates to session settings and reference table files
    Public Const WAIT_TIME As Integer = 250

#End Region

#Region "Private Variables"

    ''' <summary>
    ''' WithEvents lets the Handles clauses below bind to its events; it is created in Load before
    ''' the worker starts.
    ''' </summary>
    Private WithEvents mLocalRefData As LocalReferenceData
    Private mProcessor As Thread
    Private currentThread As Thread = Thread.CurrentThread
    ''' <summary>
    ''' Stored by the constructor and copied into LocalReferenceData.IsReset in Load.
    ''' </summary>
    Private mReset As Boolean
    Private mBoldFont As Font
    Private mDefaultFont As Font
    ''' <summary>
    ''' Created once from pbProgress in Load to draw percentage text over the bar, and disposed when
    ''' Complete arrives.
    ''' </summary>
    Private mGraphics As Graphics

#End Region

#Region "Constructor"

    Public Sub New(Optional Reset As Boolean = False)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mReset = Reset
    End Sub

#End Region

#Region "Event Handlers"

    Private Sub frmUpdateRefData_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            ' To catch issue with UI Object handling when exception gets thrown (default is true)
            Control.CheckForIllegalCrossThreadCalls = False
            Cursor = Cursors.WaitCursor
            pbProgress.Visible = False
            Dim authManager As AuthenticationManager = New AuthenticationManager
            ' Sets the principal on the form's thread from the authenticated user.
            Thread.CurrentPrincipal = StaffMemberFactory.Create(authManager.CurrentUser, Nothing, Nothing)
            mLocalRefData = New LocalReferenceData
            mLocalRefData.IsReset = mReset
            mDefaultFont = SystemFonts.DefaultFont
            ' Two points larger than the default font, bold; it marks the step currently in
            ' progress.
            mBoldFont = New Font(mDefaultFont.FontFamily, mDefaultFont.Size + 2.0F, FontStyle.Bold)
            mGraphics = pbProgress.CreateGraphics
            pnlProgress.Visible = False

            ' begin finding updates and processing them
            mProcessor = New Thread(AddressOf Me.StartUpdate)
            Thread.CurrentPrincipal = Thread.CurrentPrincipal
            ' Events can arrive as soon as the worker starts, so every field above must be set
            ' first.
            mProcessor.Start()

        Catch ex As Exception
            ' A failure here happens before or during Start, so the form closes and the worker
            ' normally never runs.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "WicSessionManager")
            Close()
        End Try
    End Sub

    Private Sub StartUpdate()
        Try
            ' Runs synchronously on the worker; progress reaches the form only through the events.
            mLocalRefData.RetrieveUpdates(False)
        Catch ex As Exception
            Me.BeginInvoke(New Action(Of Exception)(AddressOf HandleThreadedException), ex)    'Allows for UI Interaction AND closing
        End Try
    End Sub

    Public Sub HandleThreadedException(ex As Exception)
        Dim msg As String = ex.Message

        Try
            ' log the exception or step back if there is an error while logging the exception
            My.Application.Log.WriteException(ex)

            ' log the exception
            Dim referenceNumber As Integer = WIC.ServiceAgents.Instance.SystemServicesAgent.SaveExceptionLog(New ExceptionLog(ex))

            ' if an error occurs logging an error the reference number will be negative, saving no log.
            If referenceNumber > 0 Then
                ' The help desk text and reference number are added only when the log service
                ' returned a positive number.
                msg += ControlChars.CrLf & ControlChars.CrLf & ControlChars.CrLf &
                       "The system encountered an unexpected error while updating reference data.  Please report " &
                       "the reference number to the Help Desk."
                msg += ControlChars.CrLf & "Reference Number: " & referenceNumber
            End If
        Catch logException As Exception
            ' If logging itself throws, the user sees this generic text and the original message
            ' goes only to Logger.
            msg = "The system encountered an unexpected error while logging exception."
            Logger.Write(msg & ControlChars.CrLf & ControlChars.CrLf & logException.Message &
                                        ControlChars.CrLf & ControlChars.CrLf &
                                        ex.Message)
        End Try

        MsgBox(msg, MsgBoxStyle.Exclamation, "WicSessionManager")
        ' Exits the whole application, not only this form.
        Application.Exit()

    End Sub

    Private Sub mLocalRefData_LocalUpdateApplied(ByVal count As Integer, ByVal total As Integer) Handles mLocalRefData.LocalUpdateApplied
        ' The update raises its events on mProcessor: the window's controls are changed on the window's own thread.
        If InvokeRequired Then
            Invoke(New Action(Of Integer, Integer)(AddressOf mLocalRefData_LocalUpdateApplied), count, total)
            Return
        End If
        ' Example: count 3 of total 4 gives Value 3 and text CInt(0.75 * 100) = "75%", drawn 10
        ' pixels left of the bar's centre. Refresh runs before DrawString so the repaint does not
        ' erase the text. With Minimum 1, count must lie between 1 and total.
        pbProgress.Minimum = 1
        pbProgress.Maximum = total
        pbProgress.Value = count
        pbProgress.Refresh()
        mGraphics.DrawString(CInt(count / total * 100) & "%", mDefaultFont, Brushes.Black, CInt(pbProgress.Width / 2) - 10, 3)
    End Sub

    Private Sub mLocalRefData_StatusChanged(ByVal msg As String, ByVal s As LocalReferenceData.Status) Handles mLocalRefData.StatusChanged
        If InvokeRequired Then
            Invoke(New Action(Of String, LocalReferenceData.Status)(AddressOf mLocalRefData_StatusChanged), msg, s)
            Return
        End If
        ' Steps run forward in this order: session settings, folder, sensitive files, getting
        ' data, loading data, writing files; each case passes the previous step's label so it gets
        ' the done text.
        Select Case s
            Case LocalReferenceData.Status.DownloadingFiles
                SwitchActiveLabel(Nothing, lblSessionSettings)
                pgSessionSettings.Visible = True
                pgLoadData.Visible = False
                pgRefreshData.Visible = False
                pgRemoveSensitiveFiles.Visible = False
                pgVerifyFolder.Visible = False

            Case LocalReferenceData.Status.FilesDownloaded
                SwitchActiveLabel(lblSessionSettings, lblFolder)
                pgSessionSettings.Visible = False
                pgVerifyFolder.Visible = True
                pgRemoveSensitiveFiles.Visible = False
                pgLoadData.Visible = False
                pgRefreshData.Visible = False

            Case LocalReferenceData.Status.SensitiveSettingsRemoved
                SwitchActiveLabel(lblFolder, lblSensitiveFiles)
                pgSessionSettings.Visible = False
                pgVerifyFolder.Visible = False
                pgRemoveSensitiveFiles.Visible = True
                pgLoadData.Visible = False
                pgRefreshData.Visible = False

            Case LocalReferenceData.Status.Complete
                ' Disabling every control also resets all label fonts, so no step stays bold.
                ChangeAllControlStates(False)
                lblWritingFiles.Text &= COMPLETE_TEXT
                mGraphics.Dispose()
                ' Sleeps on the form's thread so the final state stays visible for a second before
                ' closing.
                Thread.Sleep(1000)
                Me.Close()

            Case LocalReferenceData.Status.RecreatingDatabase
                SwitchActiveLabel(lblSensitiveFiles, lblGettingData)
                pgSessionSettings.Visible = False
                pgVerifyFolder.Visible = False
                pgRemoveSensitiveFiles.Visible = False
                pgRefreshData.Visible = True
                pgLoadData.Visible = False

            Case LocalReferenceData.Status.LoadingData
                SwitchActiveLabel(lblGettingData, lblLoadingData)
                pgSessionSettings.Visible = False
                pgVerifyFolder.Visible = False
                pgRemoveSensitiveFiles.Visible = False
                pgRefreshData.Visible = False
                pgLoadData.Visible = True

            Case LocalReferenceData.Status.WritingFiles
                SwitchActiveLabel(lblLoadingData, lblWritingFiles)
                pgSessionSettings.Visible = False
                pbProgress.Visible = True
                ' Enables the progress panel and its child controls.
                ChangeControlStates(pnlProgress, True)
                pgSessionSettings.Visible = False
                pgVerifyFolder.Visible = False
                pgRemoveSensitiveFiles.Visible = False
                pgRefreshData.Visible = False
                pgLoadData.Visible = False
                ' With no tables to reset, no LocalUpdateApplied events come, so the bar is set
                ' full (1 to 2, Value 2) and the method returns before Refresh, which would erase
                ' the drawn "100%".
                If mLocalRefData.ResetTableCount = 0 Then
                    pbProgress.Minimum = 1
                    pbProgress.Maximum = 2
                    pbProgress.Value = 2
                    mGraphics.DrawString("100%", mDefaultFont, Brushes.Black, CInt(pbProgress.Width / 2) - 10, 3)
                    Return
                End If

            Case LocalReferenceData.Status.Updated,
                 LocalReferenceData.Status.NoUpdatesNeeded
                ' These statuses leave the screen unchanged and skip the repaint.
                Return

            Case Else
                Return
        End Select
        ' Repaints once the chosen case has changed labels and indicators.
        Refresh()
    End Sub

#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Disables everything, marks the previous label done (Nothing for the first step), pauses
    ''' WAIT_TIME on the form's thread so the change is seen, then enables and bolds the next label.
    ''' </summary>
    Private Sub SwitchActiveLabel(ByRef previousLabel As Label, ByRef nextLabel As Label)
        'disable all child controls
        ChangeAllControlStates(False)
        If Not IsNothing(previousLabel) Then
            previousLabel.Text &= COMPLETE_TEXT
        End If
        'waiting to do minor update to screen
        Thread.Sleep(WAIT_TIME)
        ChangeControlStates(nextLabel, True)
        nextLabel.Font = mBoldFont
    End Sub

    Private Sub ChangeAllControlStates(ByVal enabled As Boolean)
        For Each c As Control In Controls
            ChangeControlStates(c, enabled)
        Next
    End Sub

    ''' <summary>
    ''' Recursive over the control tree; only controls whose exact type is Label get their font
    ''' reset, subclasses keep theirs.
    ''' </summary>
    Private Sub ChangeControlStates(c As Control, enabled As Boolean)
        If c.GetType Is GetType(Label) Then
            c.Font = mDefaultFont
        End If
        c.Enabled = enabled
        For Each subControl As Control In c.Controls
            ChangeControlStates(subControl, enabled)
        Next
    End Sub
#End Region

End Class
