''' <summary>
''' Captures the signature of the staff member who completes a certification and saves it with
''' that certification. The caller sets CertificationId, and HouseholdId where a signature the
''' same staff member gave today for this household may be offered again.
''' </summary>
Public Class frmCaptureStaffESignature
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "MemberVariables"

    ''' <summary>
    ''' Stamped on the saved signature as its CertificationID; it stays 0 if the caller never sets
    ''' it.
    ''' </summary>
    Private mCertificationId As Integer
    Private mHouseholdId As String = String.Empty
    ''' <summary>
    ''' The one signature value shared by the handlers: Load fills it with today's reused signature,
    ''' Capture and Clear empty it, and Save reads it. Empty means Save refuses to proceed.
    ''' </summary>
    Private mSignatureString As String = String.Empty
    Private Const FormTitle As String = "Staff E-Signature"
    Private Const DeviceNotConnected As String = "Signature Device is not connected."
    Private Const SignatureRequired As String = "Signature is required to proceed."

#End Region

#Region "Properties"

    Public Property CertificationId() As Integer
        Get
            Return mCertificationId
        End Get
        Set(ByVal Value As Integer)
            mCertificationId = Value
        End Set
    End Property

    Public Property HouseholdId() As String
        Get
            Return mHouseholdId
        End Get
        Set(ByVal Value As String)
            mHouseholdId = Value
        End Set
    End Property

#End Region

#Region "Methods"

    Private Sub frmCaptureStaffESignature_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = FormTitle
            btnSave.Enabled = False

            ' A signature this staff member gave today for the same household is shown and can be
            ' saved again for this certification.
            If Not String.IsNullOrEmpty(mHouseholdId) Then
                ' GetSignature is keyed by household and the signed-in staff name. A Nothing
                ' result or an empty CSignature leaves Save disabled.
                Dim todaysSignature As WIC.Participant.StaffESignature = ServiceAgents.Instance.ParticipantServicesAgent.GetSignature(mHouseholdId, WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Identity.Name)
                If Not todaysSignature Is Nothing AndAlso Not String.IsNullOrEmpty(todaysSignature.CSignature) Then
                    mSignatureString = todaysSignature.CSignature
                    sigStaff.SetSigString(mSignatureString)
                    btnSave.Enabled = True
                End If
            End If

            ' The device check runs after the reuse check, so a reused signature can still be
            ' saved without a pad. Only Capture is disabled.
            If Not sigStaff.TabletConnectQuery() Then
                lblStatus.Text = DeviceNotConnected
                btnCapture.Enabled = False
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnCapture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCapture.Click
        Try
            ' The pad and the string are cleared before capture starts, so a reused signature
            ' cannot mix with new ink.
            sigStaff.ClearTablet()
            mSignatureString = String.Empty
            sigStaff.SetTabletState(1)
            lblStatus.Text = "Waiting for signature..."
            ' Save is enabled before any ink exists. An empty capture is caught by the check in
            ' the Save handler.
            btnSave.Enabled = True
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        sigStaff.ClearTablet()
        mSignatureString = String.Empty
        ' After Clear, Save stays enabled only while the pad is in the state that Capture sets, 1.
        btnSave.Enabled = sigStaff.GetTabletState() = 1
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Ink captured on the pad, or the signature offered again from today.
        If sigStaff.NumberOfTabletPoints() > 0 Then
            ' Ink on the pad replaces any reused signature. With zero points, the string kept from
            ' Load or Capture is used as it is.
            mSignatureString = sigStaff.GetSigString()
        End If
        ' The pad is set back to state 0 before the empty check, so a refused save also stops
        ' capture. Capture must be pressed again.
        sigStaff.SetTabletState(0)

        If String.IsNullOrEmpty(mSignatureString) Then
            MsgBox(SignatureRequired, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End If

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim signature As New WIC.Participant.StaffESignature
            signature.CertificationID = mCertificationId
            signature.StaffID = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Identity.Name
            signature.CSignature = mSignatureString
            ' DialogResult OK is set only after the save returns. On an exception, the form stays
            ' open and the Finally block restores the cursor.
            ServiceAgents.Instance.ParticipantServicesAgent.SaveStaffESignature(signature)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel resets the pad the same way Save does before closing.
        sigStaff.SetTabletState(0)
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

End Class
