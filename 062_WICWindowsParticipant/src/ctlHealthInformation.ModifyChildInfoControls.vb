Imports WIC.Participant
Imports WIC.Common
Imports WIC.Windows.Common

Partial Public Class ctlHealthInformation
    Inherits ctlParticipantControlBase

#Region "Declarations"
#End Region

    ''' <summary>
    ''' Determine whether or not a RiskFactorID is locked for editing.
    ''' </summary>
    ''' <param name="riskFactorId">The RiskFactorName for which this code will check the locking state for. Note for mother's we check against generic risk factors (e.g 420), for baby's we check against assignment factors (e.g. 101).</param>
    ''' <param name="checkHistoricalCerts">If true when checking locking then when the RF is not locked, we will check for locking against historical certs as well.</param>
    ''' <returns>True of the RF is locked, false otherwise.</returns>
    ''' <remarks>The combination of risk factor codes and assignment factor codes (baby only) will get this code to be locked for participant folder.</remarks>
    Public Function IsRiskFactorLocked(ByVal riskFactorId As String, ByVal checkHistoricalCerts As Boolean) As Boolean

        Dim isLocked As Boolean = False

        Dim riskFactor As New WIC.Participant.RiskFactor

        ' When the collection is Nothing, only the historical checks can lock the factor.
        If Not (CType(mParticipant.CertificationRiskFactors, System.Collections.ArrayList)) Is Nothing Then
            For Each riskFactor In CType(mParticipant.CertificationRiskFactors, System.Collections.ArrayList)
                If riskFactor.RiskFactorCode = riskFactorId Then
                    ' Only assignment methods "C" and "N" lock. Any other method on a matching
                    ' code is passed over and the search continues.
                    If riskFactor.AssignmentMethod = "C" OrElse riskFactor.AssignmentMethod = "N" Then
                        isLocked = True
                        ' The first locking match is enough, so the rest of the list is
                        ' skipped.
                        Exit For
                    End If
                End If
            Next
        End If

        ' The service calls run only when the current certification did not lock the factor
        ' and checkHistoricalCerts is True.
        If Not isLocked Then

            'We are checking for historical certifications.

            If checkHistoricalCerts Then

                ' This result replaces isLocked, which is False at this point.
                isLocked = ServiceAgents.Instance.ParticipantServicesAgent.IsRiskFactorFromPreviousCert(mParticipant.StateWicId, riskFactorId)

                'Bug Id: 15999, GD is just a single risk factor for mother's and not two as it is for baby's.
                If Not isLocked Then
                    ' Codes 302 and 303 get a second check against the gestational diabetes
                    ' column of a previous certification, so either code can be locked by it.
                    If riskFactorId = "302" OrElse riskFactorId = "303" Then
                        isLocked = ServiceAgents.Instance.ParticipantServicesAgent.IsGestationalDiabetesColumnSetFromPreviousCert(mParticipant.StateWicId)
                    End If
                End If

            End If

        End If

        ' This is False unless one of the three checks found a lock.
        Return isLocked

    End Function

    ''' <summary>
    ''' Modifies enabled state of controls in pnlChildInfo based on certain processing
    ''' modes of Part mgmt tool.
    ''' </summary>
    ''' <remarks>The condition of DisableAllControlsFromSelectedBaby is the same as the one used in the ctlParticipant class.</remarks>
    Private Sub ModifyChildInfoControlsForParticipantFolder()

        'IF this participant is pending -> the CERT Start Date field will be populated with a date entered by the user.
        'IF participant is un-certified (needs to be pending before we can certify him) -> cert start date will be empty but the field will be enterable by user to enter the date user wants to pend the partipant.

        If chkUnknownBirthCriteria.Visible = True Then

            ' There is a type completely unknown birth criteria.  
            ' If birth info is unknown that also means that the mother and feeding info are also unknown.
            ' Also the criteria that impact the incentive voucher are also unknown.

            If mParticipant.Certification Is Nothing OrElse Not mParticipant.Certification.IsPending Then
                'If the cert start date is blank and if this participant has no certification at all, making this check box enabled , 
                'and the rest of the control should ideally be disabled but if the user checks this check box and then unchecks it, all those disabled combos become enabled. 
                'So there is no need to disable this here.
                chkUnknownBirthCriteria.Enabled = True
            Else
                ' Only a pending certification reaches this branch, so Certification is
                ' already set here.
                If mParticipant.Certification IsNot Nothing Then
                    chkUnknownBirthCriteria.Enabled = True
                    ' Defect 16215
                    GuiUtils.EnableAllChildControls(grpBirthInfo)
                End If

            End If

        Else
            If mParticipant.Certification IsNot Nothing Then
                ' Birth info is enabled only when there is no mid-certification assessment or
                ' it is valid.
                If mParticipant.MidCertificationAssessment Is Nothing OrElse mParticipant.MidCertificationAssessment.IsValid Then
                    GuiUtils.EnableAllChildControls(grpBirthInfo)
                End If
            End If
        End If

        ' The dates are disabled if in BP because we are only certifying one participant at a time in BP
        If mParticipant.Certification IsNot Nothing AndAlso WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.ParticipantFolder Then

            ' This stays False unless both date checks and the assessment check pass, in which
            ' case the Else branch disables all four groups.
            Dim EnableMotherPrimary As Boolean = False

            'if mother is certified, which is identified with if cert period has started, does not need to check date is null.
            'bug 15725, dft mode can use Participant Folder when Participant has Cert Period end but ineligible date is null by API side setting. 
            If mParticipant.Certification.EndDate <> Nothing AndAlso mParticipant.Certification.IneligibleDate = Nothing Then
                ' An invalid mid-certification assessment keeps everything locked even when
                ' the dates qualify.
                If mParticipant.MidCertificationAssessment Is Nothing OrElse mParticipant.MidCertificationAssessment.IsValid Then
                    EnableMotherPrimary = True
                End If

            End If

            If EnableMotherPrimary Then
                uccMotherBirthDate.Enabled = True
                chkMotherOnWic.Enabled = True
                radEverBreastFedNo.Enabled = True
                uccBreastfeedEndDate.Enabled = True
                uccBreastfeedStartDate.Enabled = True
                uccDateBreastfeedingVerified.Enabled = True
                uccDateSolidsWereIntroduced.Enabled = True
                uccDateSupplementalFeedingBegan.Enabled = True
                btnLinkedParticipant.Enabled = True
                grpFeedingInfo.Enabled = True
                grpMotherInfo.Enabled = True
                chkRequiresFoodPkg3Child.Enabled = True

                'because OL some how does not disable those two checkboxes, we need to disable them
                'since the code are for SPL.
                chkDiabetesMellitusC.Enabled = False
                chkHypertensionC.Enabled = False
            Else
                ' This also disables grpBirthInfo, undoing any EnableAllChildControls call
                ' made on it earlier in this method.
                GuiUtils.DisableAllChildControls(grpMotherInfo)
                GuiUtils.DisableAllChildControls(grpFeedingInfo)
                GuiUtils.DisableAllChildControls(grpBirthInfo)
                GuiUtils.DisableAllChildControls(grpMedicalCondition)
            End If
        Else
            'because OL some how does not disable those two checkboxes, we need to disable them
            'since the code are for SPL.
            chkDiabetesMellitusC.Enabled = False
            chkHypertensionC.Enabled = False
        End If

        ' This must come after the participant folder block. It disables the unknown box and
        ' the birth fields no matter what was enabled earlier.
        If (WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Appointment OrElse WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.ParticipantLookUp) Then
            chkUnknownBirthCriteria.Enabled = False
            'because OL some how does not disable those two textfields, we need to disable them
            'since the code are for SPL.
            umeBirthWeightLbs.Enabled = False
            umeBirthWeightOzs.Enabled = False
            umeBirthHeightIn.Enabled = False
            umeBirthHeight8ths.Enabled = False
            umeGestationWeeks.Enabled = False
            cboBirthFacility.Enabled = False

            chkDiabetesMellitusC.Enabled = False
            chkHypertensionC.Enabled = False

        End If

        ' This code detemines whether the birth info text boxes, the combo box and the medical condition check boxes are enabled or disabled.
        ' If the check box chkUnknownBirthCriteria is checked then these controls become disabled otherwise they become enabled.

        If chkUnknownBirthCriteria.Enabled = True Then
            ' Appointment and lookup modes disabled chkUnknownBirthCriteria above, so this
            ' block is skipped there and the birth fields stay disabled. Elsewhere it runs
            ' last and can re-enable the diabetes and hypertension boxes that the earlier
            ' steps turned off whenever the unknown box is unchecked.
            umeBirthWeightLbs.Enabled = Not chkUnknownBirthCriteria.Checked
            umeBirthWeightOzs.Enabled = Not chkUnknownBirthCriteria.Checked
            umeBirthHeightIn.Enabled = Not chkUnknownBirthCriteria.Checked
            umeBirthHeight8ths.Enabled = Not chkUnknownBirthCriteria.Checked
            umeGestationWeeks.Enabled = Not chkUnknownBirthCriteria.Checked
            cboBirthFacility.Enabled = Not chkUnknownBirthCriteria.Checked
            chkDiabetesMellitusC.Enabled = Not chkUnknownBirthCriteria.Checked
            chkHypertensionC.Enabled = Not chkUnknownBirthCriteria.Checked
        End If
    End Sub

    ''' <summary>
    ''' Sets enabled state of controls in pnlChildInfo depending on which screen
    ''' in the participant tab horizontal menu is guiding the user
    ''' </summary>
    Private Sub ModifyChildInfoControlsForCertGuidedScript()

        'When we're in script mode for certification, all controls could be enabled.
        EnableAllChildControls(grpBirthInfo)
        ' grpMedicalCondition is not touched here, so it keeps whatever enabled state it
        ' already had.
        EnableAllChildControls(grpMotherInfo)
        EnableAllChildControls(grpFeedingInfo)

    End Sub

End Class
