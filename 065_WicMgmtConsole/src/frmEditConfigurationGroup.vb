' Shows one download settings group in a dialog whose mode decides what happens: Add starts from a
' new MIMETO_DownloadSettings, every other mode loads it by id, and modes other than Add and Edit
' disable the settings and hide OK. On load SetControlValues copies the object into the controls.
' OK runs Verify, then GetControlValues, then the save, in that order, so a broken rule stops
' before the object is changed or written. The id returned by the save is kept for GetLastID.
Imports Ralrivel.DataSynchronizationMIMETO

''' <summary>
''' Views, edits or adds one configuration group (the download settings a checked-out clinic gets).
''' After OK, GetLastID is the id the group was saved under.
''' </summary>
Public Class frmEditConfigurationGroup
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Private Shared mTS As New TraceSource(Reflection.MethodBase.GetCurrentMethod().DeclaringType.FullName, _
        SourceLevels.All)
    Private mFormMode As WIC.Windows.Common.FormModeTypeEnum
    Private mDownloadSettingsID As Integer
    Private mDownloadSettings As MIMETO_DownloadSettings
    ''' <summary>
    ''' Only a successful save assigns it, so it stays -1 after Cancel or a failed save.
    ''' </summary>
    Private mLastID As Integer = -1
    ''' <summary>
    ''' Reused by each Verify call and cleared at its start, so only the current attempt's broken
    ''' rules are thrown.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules

    ''' <summary>
    ''' pDownloadSettingsID is the group to view or edit; Add ignores it.
    ''' </summary>
    Public Sub New(ByVal pFormMode As WIC.Windows.Common.FormModeTypeEnum, ByVal pDownloadSettingsID As Integer)
        MyBase.New()
        InitializeComponent()

        mFormMode = pFormMode
        mDownloadSettingsID = pDownloadSettingsID
        mTS.TraceInformation("{0} New() Mode:{1} ID:{2}", Now, pFormMode, pDownloadSettingsID)
    End Sub

    ''' <summary>
    ''' The id of the group saved by OK; -1 until a save.
    ''' </summary>
    Public Function GetLastID() As Integer
        Return mLastID
    End Function

    Private Sub SetControlValues()
        With mDownloadSettings
            txtDescription.Text = .Description
            ' Each number is clamped into its control's range because NumericUpDown.Value throws
            ' outside Minimum..Maximum; e.g. a stored 15 with Maximum 10 shows as 10, and OK then
            ' saves 10.
            numCertHistNum.Value = Math.Max(numCertHistNum.Minimum, Math.Min(numCertHistNum.Maximum, .CertHistNum))
            numBenefitHistNum.Value = Math.Max(numBenefitHistNum.Minimum, Math.Min(numBenefitHistNum.Maximum, .BenefitHistNum))
            numImagesSelectedClinic.Value = Math.Max(numImagesSelectedClinic.Minimum, Math.Min(numImagesSelectedClinic.Maximum, .DownloadImagesSelectedClinic))
            numImagesSkeletonClinic.Value = Math.Max(numImagesSkeletonClinic.Minimum, Math.Min(numImagesSkeletonClinic.Maximum, .DownloadImagesSkeletonClinic))
            chkAlertData.Checked = .DownloadAlertDataBOOL
            chkHouseholdHistory.Checked = .DownloadHouseholdHistoryDataBOOL
            chkTransferHistory.Checked = .DownloadTransferHistoryDataBOOL
            chkActive.Checked = .ActiveBOOL
        End With
    End Sub

    Private Sub GetControlValues()
        With mDownloadSettings
            ' Stored trimmed, the same text Verify checked.
            .Description = txtDescription.Text.Trim
            .CertHistNum = CInt(numCertHistNum.Value)
            .BenefitHistNum = CInt(numBenefitHistNum.Value)
            .DownloadImagesSelectedClinic = CInt(numImagesSelectedClinic.Value)
            .DownloadImagesSkeletonClinic = CInt(numImagesSkeletonClinic.Value)
            .DownloadAlertDataBOOL = chkAlertData.Checked
            .DownloadHouseholdHistoryDataBOOL = chkHouseholdHistory.Checked
            .DownloadTransferHistoryDataBOOL = chkTransferHistory.Checked
            .ActiveBOOL = chkActive.Checked
        End With
    End Sub

    ''' <summary>
    ''' The name is required and no other group may have it.
    ''' </summary>
    Private Sub Verify(ByVal oDSA As WIC.ServiceAgents.DataSyncServicesMIMETOAgent)
        mBrokenRules.Clear()
        ClearHalo()
        ' Only one of the two rules can break: an empty name skips the database lookup. The
        ' field's Tag supplies the name used in both messages.
        If txtDescription.Text.Trim.Length = 0 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The " & CStr(txtDescription.Tag) & " is required.", "", CStr(txtDescription.Tag))
        ElseIf oDSA.MIMETO_DownloadSettingsCheckDescriptionAreadyInDatabase(txtDescription.Text.Trim, mDownloadSettings.DownloadSettingsID) Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The " & CStr(txtDescription.Tag) & " is already used by another Configuration Group.", "", CStr(txtDescription.Tag))
        End If
        If mBrokenRules.Count > 0 Then
            ' Throwing ends btnOK_Click before GetControlValues and the save; its Catch hands the
            ' broken rules to HandleException.
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If
    End Sub

    Private Sub frmEditConfigurationGroup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.ManagementConsole)
            Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            Me.HelpProvider1.SetHelpKeyword(Me, "901600")

            If mFormMode = WIC.Windows.Common.FormModeTypeEnum.Add Then
                Me.Text = "Add Configuration Group"
                mDownloadSettings = New MIMETO_DownloadSettings
            Else
                Dim oDSA As New WIC.ServiceAgents.DataSyncServicesMIMETOAgent(True)
                mDownloadSettings = oDSA.MIMETO_DownloadSettingsLoadByID(mDownloadSettingsID)
                If mFormMode = WIC.Windows.Common.FormModeTypeEnum.Edit Then
                    Me.Text = "Edit Configuration Group"
                Else
                    Me.Text = "Configuration Group"
                End If
            End If
            SetControlValues()

            ' Viewing shows the values only.
            If mFormMode <> WIC.Windows.Common.FormModeTypeEnum.Add AndAlso mFormMode <> WIC.Windows.Common.FormModeTypeEnum.Edit Then
                grpSettings.Enabled = False
                btnOK.Visible = False
                btnCancel.Text = "Close"
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' One agent serves both the name check and the save.
            Dim oDSA As New WIC.ServiceAgents.DataSyncServicesMIMETOAgent(True)
            Verify(oDSA)
            GetControlValues()
            ' Assigned for edits as well as adds, so GetLastID gives the id of the most recent
            ' save.
            mLastID = oDSA.MIMETO_DownloadSettingsSave(mDownloadSettings)
            ' Setting DialogResult closes a dialog shown with ShowDialog; on an exception it is
            ' never reached, so the dialog stays open for correction.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

End Class
