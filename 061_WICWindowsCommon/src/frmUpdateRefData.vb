' Shows a progress window that, the first time it is activated, refreshes local reference data and
' then closes itself. BeginUpdate only shows the form, and OnActivated does the work. It sets the
' thread principal from the authenticated user, then calls RetrieveUpdates with the caller-set
' Reset flag. Two label and progress-bar pairs report progress: the first shows the overall stage,
' and the second is driven by LocalUpdateApplied events. Any error is shown in a message box, and
' the form closes either way.
Imports WIC.LocalCache
Imports System.Threading
Imports WIC.Shared.Security
Imports WIC.Common

Public Class frmUpdateRefData
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Read once, by RetrieveUpdates during the first activation, so it must be set before the form
    ''' is shown.
    ''' </summary>
    Public Reset As Boolean = False
    ''' <summary>
    ''' Activated fires every time the form regains focus; without this guard the refresh would run
    ''' again each time.
    ''' </summary>
    Private mRefreshStarted As Boolean = False
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Declared WithEvents so the LocalUpdateApplied handler is attached when an instance is
    ''' assigned in OnActivated.
    ''' </summary>
    Private WithEvents mLocalRefData As LocalReferenceData

#End Region
    Private Sub frmUpdateRefData_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

    End Sub
    Public Sub BeginUpdate()
        Show()

    End Sub
    Private Sub UpdateProgressPrimary(ByVal msg As String, ByVal currentStep As Integer, ByVal totalSteps As Integer)

        UpdateProgress(msg, currentStep, totalSteps, Label1, ProgressBar1)

    End Sub

    Private Sub UpdateProgressSecondary(ByVal msg As String, ByVal currentStep As Integer, ByVal totalSteps As Integer)

        UpdateProgress(msg, currentStep, totalSteps, Label2, ProgressBar2)

    End Sub
    ''' <summary>
    ''' Minimum is fixed at 1, so currentStep must lie between 1 and totalSteps or the setter
    ''' throws, and the error is rethrown with the method name. Update forces a repaint because the
    ''' work runs on the UI thread.
    ''' </summary>
    Private Sub UpdateProgress(ByVal msg As String, ByVal currentStep As Integer, ByVal totalSteps As Integer, ByVal label As Label, ByVal progressbar As ProgressBar)
        Try
            label.Text = msg
            With progressbar
                .Minimum = 1
                .Maximum = totalSteps
                .Value = currentStep
            End With
            Update()
        Catch ex As Exception
            Throw New Exception("frmUpdateRefData::UpdateProgress() - " & ex.Message)
        End Try

    End Sub
    Private Sub mLocalRefData_LocalUpdateApplied(ByVal count As Integer, ByVal total As Integer) Handles mLocalRefData.LocalUpdateApplied
        UpdateProgressSecondary("Writing " & CStr(count) & " of " & CStr(total) & " files...", count, total)
    End Sub
    Protected Overrides Sub OnActivated(ByVal e As System.EventArgs)
        If mRefreshStarted Then Return
        mRefreshStarted = True
        Dim settings As New SessionSettings()
        Dim origCursor As Cursor = Cursor


        Try
            BringToFront()
            Cursor = Cursors.WaitCursor

            Dim oAuthMgr As New AuthenticationManager

            ' Set before RetrieveUpdates so that the retrieval runs under the current user's
            ' principal.
            Thread.CurrentPrincipal = WIC.Security.StaffMemberFactory.Create(oAuthMgr.CurrentUser, Nothing, Nothing)

            UpdateProgressPrimary("Checking for Updates...", 2, 4)
            mLocalRefData = New LocalReferenceData()
            mLocalRefData.RetrieveUpdates(Reset)

            ' The one-second pause keeps the last progress message on screen before the form
            ' closes.
            Dim ts As New TimeSpan(0, 0, 1)
            Thread.Sleep(ts)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "WicSessionManager")
        Finally
            Cursor = origCursor
            Close()
        End Try
    End Sub
End Class
