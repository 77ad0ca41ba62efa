#Region " Imports "
Imports WIC.Common
Imports WIC.Shared.Security
#End Region

''' <summary>
''' Asks in which WIC category (pregnant, breastfeeding or non-breastfeeding) a woman is to be
''' certified. On OK the member takes that category, a certification starting today is saved with
''' the participant, and the certification guided script runs on it; the participant the script
''' hands back replaces Participant, and CloseParticipantFolder tells whether the script asked
''' for the folder to close. In recert mode the identification and residency proofs are cleared
''' (their old values are kept on the certification) so that the script asks for them again.
''' </summary>
Public Class frmCertificationWicCategory

#Region " Private Members "
    Private mParticipant As WIC.Participant.Participant
    Private mServiceSite As WIC.Utilities.ServiceSite
    Private mInRecertMode As Boolean
    Private mCloseParticipantFolder As Boolean
#End Region

#Region " Public Properties "

    Public Property Participant() As WIC.Participant.Participant
        Get
            Return mParticipant
        End Get
        Set(ByVal Value As WIC.Participant.Participant)
            mParticipant = Value
        End Set
    End Property

    Public Property ServiceSite() As WIC.Utilities.ServiceSite
        Get
            Return mServiceSite
        End Get
        Set(ByVal Value As WIC.Utilities.ServiceSite)
            mServiceSite = Value
        End Set
    End Property

    Public Property InRecertMode() As Boolean
        Get
            Return mInRecertMode
        End Get
        Set(ByVal Value As Boolean)
            mInRecertMode = Value
        End Set
    End Property

    Public ReadOnly Property CloseParticipantFolder() As Boolean
        Get
            Return mCloseParticipantFolder
        End Get
    End Property

#End Region

#Region " Event Handlers "

    Private Sub frmCertificationWicCategory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The member's present category is offered first.
        Dim wicStatusCode As String = mParticipant.Member.WicStatusCode.Trim
        If wicStatusCode = Enums.WicStatusCode.BreastFeeding Then
            rdoBreastfeeding.Checked = True
        ElseIf wicStatusCode = Enums.WicStatusCode.NonBreastFeeding Then
            rdoNonBreastfeeding.Checked = True
        Else
            rdoPregnant.Checked = True
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If rdoPregnant.Checked Then
                mParticipant.Member.WicStatusCode = Enums.WicStatusCode.Pregnant
            ElseIf rdoBreastfeeding.Checked Then
                mParticipant.Member.WicStatusCode = Enums.WicStatusCode.BreastFeeding
            Else
                mParticipant.Member.WicStatusCode = Enums.WicStatusCode.NonBreastFeeding
            End If

            Dim cert As New WIC.Participant.Certification
            ' A pregnancy or postpartum record is linked only while its delivery date is unset.
            If mParticipant.Member.WicStatusCode = Enums.WicStatusCode.Pregnant Then
                If mParticipant.Pregnancy IsNot Nothing AndAlso mParticipant.Pregnancy.ExpectedDeliveryDate = Nothing Then
                    cert.PregnancyId = mParticipant.Pregnancy.PregnancyId
                End If
            ElseIf mParticipant.Postpartum IsNot Nothing AndAlso mParticipant.Postpartum.ActualDeliveryDate = Nothing Then
                cert.PostpartumId = mParticipant.Postpartum.PostpartumId
            End If
            cert.StartDate = Date.Today
            cert.WicStatusCode = mParticipant.Member.WicStatusCode
            cert.StateWicId = mParticipant.Member.StateWicId
            cert.AgencyId = ApplicationManager.CurrentStaffMember.Location.AgencyId
            cert.ClinicId = ApplicationManager.CurrentStaffMember.Location.ClinicId
            cert.OldResidencyProof = mParticipant.Member.ResidencyProofCode
            cert.OldResidencyVerifiedDate = mParticipant.Member.ResidencyVerifiedDate
            cert.OldIdentificationProof = mParticipant.Member.IdentificationProofCode
            cert.ResolveHighRisk = "1"
            mParticipant.Certification = cert
            mParticipant.Member.CertStartDate = Date.Today
            If mInRecertMode Then
                mParticipant.Member.IdentificationProofCode = "-1"
                mParticipant.Member.ResidencyProofCode = "-1"
                mParticipant.Member.IsHighRisk = False
            End If
            mParticipant.Member.InvokedByCGS = True
            mParticipant = WIC.ServiceAgents.Instance.ParticipantServicesAgent.SaveParticipant(mParticipant)

            Dim script As New WIC.CertGuidedScript.frmCertificationGuidedScript
            script.Participant = mParticipant
            script.ServiceSite = mServiceSite
            script.InRecertification = mInRecertMode
            script.ShowDialog()
            mParticipant = script.Participant
            mCloseParticipantFolder = script.CloseParticipantFolder
            script.Dispose()

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

End Class
