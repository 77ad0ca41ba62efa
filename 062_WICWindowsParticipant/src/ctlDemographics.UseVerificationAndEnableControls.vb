' Checks the twelve state-use and local-use answer combo boxes, switches the control's inputs on
' or off together, and restores a WIC status and birth date. VerifyStateAndLocalUse pairs each
' answer combo with its question label. The label's Tag holds a UseCaption that decides whether an
' answer is required, and each required answer left blank adds a hard broken rule to mBrokenRules.
' EnableControls sets the Enabled flags that the verification reads, so the enabled state at
' verification time decides which answers get checked.
Imports WIC.Windows.Common
Imports Wic.Participant
Imports WIC.Utilities
Imports WIC.Participant.UseCaption
Imports WIC.Windows.Common.HaloSafe
Imports WIC.Common

Partial Public Class ctlDemographics
    Inherits ctlParticipantControlBase

#Region " State and Local Use "

    ''' <summary>
    ''' Each answer combo is paired with the label of the same question number. The label supplies
    ''' both the required test and the question text for the error message.
    ''' </summary>
    Private Sub VerifyStateAndLocalUse()
        VerifyStateAndLocalUseComboBox(cboStateUseAnswer1, lblStateUseQuestion1)
        VerifyStateAndLocalUseComboBox(cboStateUseAnswer2, lblStateUseQuestion2)
        VerifyStateAndLocalUseComboBox(cboStateUseAnswer3, lblStateUseQuestion3)
        VerifyStateAndLocalUseComboBox(cboStateUseAnswer4, lblStateUseQuestion4)
        VerifyStateAndLocalUseComboBox(cboStateUseAnswer5, lblStateUseQuestion5)
        VerifyStateAndLocalUseComboBox(cboStateUseAnswer6, lblStateUseQuestion6)

        VerifyStateAndLocalUseComboBox(cboLocalUseAnswer1, lblLocalUseQuestion1)
        VerifyStateAndLocalUseComboBox(cboLocalUseAnswer2, lblLocalUseQuestion2)
        VerifyStateAndLocalUseComboBox(cboLocalUseAnswer3, lblLocalUseQuestion3)
        VerifyStateAndLocalUseComboBox(cboLocalUseAnswer4, lblLocalUseQuestion4)
        VerifyStateAndLocalUseComboBox(cboLocalUseAnswer5, lblLocalUseQuestion5)
        VerifyStateAndLocalUseComboBox(cboLocalUseAnswer6, lblLocalUseQuestion6)

    End Sub

    Private Sub VerifyStateAndLocalUseComboBox(ByVal cbo As System.Windows.Forms.ComboBox, ByVal lbl As System.Windows.Forms.Label)

        ' All four conditions must hold: the combo is enabled, nothing is selected, the label's
        ' Tag is a UseCaption, and IsRequired returns True for whether Mode is CertGuidedScript.
        ' AndAlso stops at the first False, so the CType cast runs only after TypeOf has confirmed
        ' the Tag. A label without a UseCaption tag never yields a rule, and a combo disabled by
        ' EnableControls(False) is never reported.
        If cbo.Enabled AndAlso cbo.SelectedIndex < 0 AndAlso TypeOf lbl.Tag Is UseCaption AndAlso CType(lbl.Tag, UseCaption).IsRequired(Me.Mode = ModeEnum.CertGuidedScript) Then
            ' Label text writes a literal ampersand as "&&" so it is not shown as a mnemonic.
            ' Replacing it restores a single ampersand for the message, so "Food && Drink" becomes
            ' "Food & Drink" before it is passed to the resource string 10041D.
            Dim errorMessage As String = ResourceManager.GetString(10041D, Replace(lbl.Text, "&&", "&"))
            ' The combo's Tag is converted with CStr and passed as the rule's last argument, so
            ' each answer combo needs a Tag that CStr can convert.
            Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.HardBroken, errorMessage, "", CStr(cbo.Tag))
        End If

    End Sub

#End Region

#Region " Control Initialization "

    ''' <summary>
    ''' A disabled combo always returns False. An enabled one returns True if it has no selection or
    ''' if its text is empty or only spaces. For example, an enabled combo with SelectedIndex 2 but
    ''' text "  " fails the first test and returns True at the second. And does not short-circuit,
    ''' so Text.Trim is evaluated even for a disabled combo.
    ''' </summary>
    Public Function ComboIsUnValued(ByVal Combo As System.Windows.Forms.ComboBox) As Boolean
        If Combo.Enabled And Combo.SelectedIndex = -1 Then
            Return True
        End If

        If Combo.Enabled And Combo.Text.Trim.Length = 0 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Sets Enabled on each listed input to the argument, except cboClinicAssigned, which has its
    ''' own rule below. Any exception is handed to the parent form instead of propagating.
    ''' </summary>
    Public Overrides Sub EnableControls(ByVal enable As Boolean)
        Try

            Me.chkBatchIssuance.Enabled = enable
            Me.ucboGender.Enabled = enable
            Me.txtLastName.Enabled = enable
            Me.txtFirstName.Enabled = enable
            Me.txtMI.Enabled = enable
            Me.txtEmail.Enabled = enable
            Me.ucboResidencyProof.Enabled = enable
            Me.cboWICStatus.Enabled = enable
            Me.uccDateOfBirth.Enabled = enable
            Me.umeSocialSecurityNumber.Enabled = enable
            Me.cboFixedNighttimeLocation.Enabled = enable
            Me.txtMaidenLast.Enabled = enable
            Me.txtMaidenFirst.Enabled = enable
            Me.txtMotherMI.Enabled = enable
            ' When a service site is set and can issue EBT, the assigned clinic stays disabled
            ' even when enable is True. With no service site, the clinic follows enable. The
            ' Nothing check comes first so that CanIssueEbt is never read on a missing site.
            If Not Me.mServiceSite Is Nothing AndAlso Me.mServiceSite.CanIssueEbt Then
                Me.cboClinicAssigned.Enabled = False
            Else
                Me.cboClinicAssigned.Enabled = enable
            End If
            Me.cboResource.Enabled = enable
            Me.ucboIDProof.Enabled = enable
            Me.umeTelephone1.Enabled = enable
            Me.umeTelephone2.Enabled = enable
            Me.chkHomeless.Enabled = enable
            Me.uccDateVerify.Enabled = enable
            Me.txtResidenceAddress.Enabled = enable
            Me.chkMigrant.Enabled = enable
            Me.umeResidenceState.Enabled = enable
            Me.cboResidenceCounty.Enabled = enable
            Me.cboResidenceCity.Enabled = enable
            Me.umeResidenceZip.Enabled = enable
            Me.txtMailAddress.Enabled = enable
            Me.txtMailCity.Enabled = enable
            Me.umeMailState.Enabled = enable
            Me.umeMailZip.Enabled = enable
            Me.umeTelephone1.Enabled = enable
            Me.txtComment1.Enabled = enable
            Me.umeTelephone2.Enabled = enable
            Me.txtComment2.Enabled = enable
            Me.chkLivingWithFosterParents.Enabled = enable
            Me.btnSameAsResidence.Enabled = enable
            Me.btnCopyDemographics.Enabled = enable
            Me.btnInitialContact.Enabled = enable
            Me.ucboHowHeardWic.Enabled = enable
            Me.ucboDisability.Enabled = enable
            Me.ucboInsuranceType.Enabled = enable
            Me.ucboMedicalHomeType.Enabled = enable
            Me.ucboMedicalClinic.Enabled = enable
            Me.ucboMedicalProvider.Enabled = enable
            ' DrawMode follows the Enabled value just assigned: owner-drawn with variable item
            ' heights while enabled, and normal drawing while disabled. The provider combo below
            ' follows the same rule.
            If Me.ucboMedicalClinic.Enabled Then
                Me.ucboMedicalClinic.DrawMode = DrawMode.OwnerDrawVariable
            Else
                Me.ucboMedicalClinic.DrawMode = DrawMode.Normal
            End If
            If Me.ucboMedicalProvider.Enabled Then
                Me.ucboMedicalProvider.DrawMode = DrawMode.OwnerDrawVariable
            Else
                Me.ucboMedicalProvider.DrawMode = DrawMode.Normal
            End If

            Me.lstHardship.Enabled = enable
            Me.ucboCorrespondencePreference.Enabled = enable
            Me.ucboLanguage1.Enabled = enable
            Me.ucboLanguage2.Enabled = enable
            Me.ucboMaritalStatus.Enabled = enable
            Me.ucboEducationLevel.Enabled = enable
            Me.ucboRegisterToVote.Enabled = enable
            Me.chkNeedInterpreter.Enabled = enable
            Me.txtAuthRepFirst.Enabled = enable
            Me.txtAuthRepLast.Enabled = enable
            Me.txtAuthRepMI.Enabled = enable
            Me.ucboRelationshipRepresentative.Enabled = enable
            Me.ucboRelationshipAltRepresentative1.Enabled = enable
            Me.ucboRelationshipAltRepresentative2.Enabled = enable
            Me.txtAltAuthRepFirst.Enabled = enable
            Me.txtAltAuthRepLast.Enabled = enable
            Me.txtAltAuthRepMI.Enabled = enable
            Me.txtProxyFirst.Enabled = enable
            Me.txtProxyLast.Enabled = enable
            Me.txtProxyMI.Enabled = enable
            Me.cboMedicalHome.Enabled = enable
            Me.chkLanguage1Read.Enabled = enable
            Me.chkLanguage1Spoken.Enabled = enable
            Me.chkLanguage2Read.Enabled = enable
            Me.chkLanguage2Spoken.Enabled = enable
            Me.cboLocalUseAnswer1.Enabled = enable
            Me.cboLocalUseAnswer2.Enabled = enable
            Me.cboLocalUseAnswer3.Enabled = enable
            Me.cboLocalUseAnswer4.Enabled = enable
            Me.cboLocalUseAnswer5.Enabled = enable
            Me.cboLocalUseAnswer6.Enabled = enable
            Me.cboStateUseAnswer1.Enabled = enable
            Me.cboStateUseAnswer2.Enabled = enable
            Me.cboStateUseAnswer3.Enabled = enable
            Me.cboStateUseAnswer4.Enabled = enable
            Me.cboStateUseAnswer5.Enabled = enable
            Me.cboStateUseAnswer6.Enabled = enable
            Me.txtMedicaidID.Enabled = enable
        Catch ex As Exception
            ' The exception goes to the parent form's HandleException with the form's caption. The
            ' cast requires ParentForm to be a DRALENIA.BPDS.Windows.Forms.Form.
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub
#End Region

#Region " State Transition "
    ''' <summary>
    ''' Reverts a WIC Status selection to a previous value (in case of inappropriate change).
    ''' </summary>
    Public Sub RevertWicStatus(ByVal WicStatus As String, ByVal dateofbirth As Date)
        ' The status is selected by value, so the string must match a value in the combo's bound
        ' list. The birth date is written as text through CStr, which formats the date in the
        ' current culture and omits the time when it is midnight.
        Me.cboWICStatus.SelectedValue = WicStatus
        Me.uccDateOfBirth.Text = CStr(dateofbirth)
    End Sub
#End Region


End Class
