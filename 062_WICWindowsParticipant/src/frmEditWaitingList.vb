' Shows one waiting-list entry in a dialog and lets the user change its contact flags. The caller
' must set WaitingListItem before the form loads, because the Load handler reads the stored item
' to fill every label and checkbox. OK copies three checkboxes back into that same item and closes
' the dialog with DialogResult.Yes. Cancel disposes the form and leaves the item unchanged.
Imports DRALENIA.BPDS.Windows
Imports Wic.Common
Imports Wic.Participant
Imports Wic.ServiceAgents
Imports Wic.Security
Imports Wic.Utilities

Partial Public Class frmEditWaitingList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Private mWaitingListItem As WaitingListItem


    Public Property WaitingListItem() As WaitingListItem
        Get
            Return mWaitingListItem
        End Get
        Set(ByVal Value As WaitingListItem)
            mWaitingListItem = Value

        End Set
    End Property

    Private Sub frmEditWaitingList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        ' The help file is found relative to the application's base directory, in a help folder
        ' one level up.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & "..\help\Clinic.chm"
        Dim resourceManager As New ResourceManager
        Try
            Me.Icon = resourceManager.GetIcon(4033D)

            ' The eligibility checkbox is computed by the participant service agent from status,
            ' birth date and document flag; no stored field on the item holds it.
            chkMeetsEligibilityGuidelines.Checked = Instance.ParticipantServicesAgent().VerifyWaitingListCriteria(mWaitingListItem.WicStatus, mWaitingListItem.DateOfBirth, mWaitingListItem.HasVocdocument, "")

            lblApplicantName.Text = mWaitingListItem.ParticipantName
            lblWICStatus.Text = mWaitingListItem.WicStatus
            lblTelephone1.Text = mWaitingListItem.Telephone1
            ' An unset date equal to Date.MinValue shows as an empty label instead of that minimum
            ' date.
            lblApplicationDate.Text = IIf(mWaitingListItem.ApplicationDate > Date.MinValue, mWaitingListItem.ApplicationDate, "")
            lblPriority.Text = mWaitingListItem.Priority
            lblWaitingListDate.Text = mWaitingListItem.AddedDate
            chkCompleted.Checked = mWaitingListItem.HasCompletedCertificationAttempt
            chkAppointScheduled.Checked = mWaitingListItem.ApptScheduledFlag
            chkTelephone.Checked = mWaitingListItem.HasCallPlaced
            chkLetterSent.Checked = mWaitingListItem.HasLetterSent
            chkNoticeQueued.Checked = mWaitingListItem.IsActivationNoticeQueued

            'The following should never be editable.
            chkMeetsEligibilityGuidelines.Enabled = False
            chkCompleted.Enabled = False
            chkAppointScheduled.Enabled = False
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            resourceManager = Nothing
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' Only these three flags are written back; the fields shown in the Load handler stay
            ' as loaded.
            mWaitingListItem.HasCallPlaced = chkTelephone.Checked
            mWaitingListItem.HasLetterSent = chkLetterSent.Checked
            mWaitingListItem.IsActivationNoticeQueued = chkNoticeQueued.Checked

            ' Setting DialogResult on a modal form closes it, so the caller should test for Yes,
            ' not OK.
            DialogResult = System.Windows.Forms.DialogResult.Yes

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes without copying any checkbox state, so the item keeps its loaded values.
        Dispose()
    End Sub

End Class
