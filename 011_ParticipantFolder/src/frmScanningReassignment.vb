''' <summary>
''' Dialog that takes a State WIC ID, left-pads it with zeros to eight characters and accepts it
''' only if a participant search for the current staff member's agency and clinic finds it. Callers
''' read StateWicId after the form closes; it is set only when OK finds a match.
''' </summary>
Public Class frmScanningReassignment
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Const StateWicIdTotalwidth As Integer = 8
    Const StateWicIdPaddingChar As String = "0"


    Dim mStateWicId As String
    ReadOnly Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
    End Property


    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim ClinicId As String = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.ClinicId
        Dim AgencyId As String = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
        Dim mParticipantListItems As New WIC.Participant.ParticipantListItems
        Try
            ' Pads again in case LostFocus has not run, so "123" is searched as "00000123"; blank
            ' text is searched unpadded, and longer IDs are not cut.
            If txtStateWicId.Text.Trim <> "" Then txtStateWicId.Text = txtStateWicId.Text.PadLeft(StateWicIdTotalwidth, StateWicIdPaddingChar)
            mParticipantListItems = WIC.ServiceAgents.Instance.ParticipantServicesAgent.SearchClinic(AgencyId, ClinicId, txtStateWicId.Text, "", "", "", "", "", "", "", "", "", "")
            If mParticipantListItems.Count = 0 Then
                MsgBox("The State WIC ID entered is not being served by the current clinic.", MsgBoxStyle.Exclamation, "Reassign Document(s)")
                mStateWicId = ""
                Exit Sub
            End If
            ' Cancel closes without touching StateWicId, so it keeps whatever it held before.
            mStateWicId = txtStateWicId.Text
            Me.Close()
        Catch ex As Exception
            ' After an exception the form stays open and StateWicId is unchanged.
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows the padded form as soon as the field loses focus.
    ''' </summary>
    Private Sub txtStateWicId_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStateWicId.LostFocus
        If txtStateWicId.Text.Trim <> "" Then
            txtStateWicId.Text = txtStateWicId.Text.PadLeft(StateWicIdTotalwidth, StateWicIdPaddingChar)
        End If
    End Sub
End Class
