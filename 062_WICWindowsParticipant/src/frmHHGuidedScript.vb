#Region " Imports "
Imports WIC.Utilities
Imports WIC.Participant
Imports WIC.ServiceAgents
Imports WIC.Common
Imports WIC.Windows.FoodInstruments
Imports WIC.Common.Utilities
Imports WIC.FoodInstruments
Imports System.IO
Imports System.Windows.Forms
Imports System.Text
Imports WIC.Common.Enums
#End Region

Public Class frmHHGuidedScript

#Region "Member Variables"
    ''' <summary>
    ''' Resource lookups supply the window icon, the two status images and the text of the
    ''' out-of-order step message.
    ''' </summary>
    Private mResourceManager As New WIC.Common.ResourceManager
    ''' <summary>
    ''' Holds the two images added by LoadImages; RefreshIcons treats index 0 as step not done and
    ''' index 1 as step done.
    ''' </summary>
    Private mStatusList As New ImageList
    ''' <summary>
    ''' Must be assigned before the form loads, because Load, FormClosing and every step read it and
    ''' its GsChangeHouseholdId.
    ''' </summary>
    Private mParticipant As WIC.Participant.Participant
    Private mServiceSite As WIC.Utilities.ServiceSite
    Private mEbtHouseholdAccount As EBTHouseholdAccount
    ''' <summary>
    ''' Agency and clinic ids are read once from the signed-in staff member when the form is
    ''' constructed, and are passed to every EBT account load and every CheckProcess created here.
    ''' </summary>
    Private mUsrAgencyID As String = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
    Private mUsrClinicID As String = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.ClinicId
    ''' <summary>
    ''' Set to True when the change dialog created the chosen household, or when NewHHInQUALATIA
    ''' finds no primary account for the new household. No shown code sets it back, and the review
    ''' step hands its value to the demographics form.
    ''' </summary>
    Private IsNewHousehold As Boolean = False
#End Region

#Region "Properties"

    ''' <summary>
    ''' Load and every step read this, so it has to be set before the form is shown; the
    ''' old-household steps also swap its Household temporarily and put the caller's household back.
    ''' </summary>
    Public Property Participant() As WIC.Participant.Participant
        Get
            Return mParticipant
        End Get
        Set(ByVal Value As WIC.Participant.Participant)
            mParticipant = Value
        End Set
    End Property

    ''' <summary>
    ''' Exposes the EBT account object from the latest load. The steps keep overwriting it, so
    ''' reading it after the form closes gives whichever account was loaded last.
    ''' </summary>
    Public Property EBTHouseholdAccount() As EBTHouseholdAccount
        Get
            Return mEbtHouseholdAccount
        End Get
        Set(ByVal Value As EBTHouseholdAccount)
            mEbtHouseholdAccount = Value
        End Set
    End Property

    ''' <summary>
    ''' Handed on to the demographics form in the remove-cards and review steps.
    ''' </summary>
    Public Property ServiceSite() As WIC.Utilities.ServiceSite
        Get
            Return mServiceSite
        End Get
        Set(ByVal Value As WIC.Utilities.ServiceSite)
            mServiceSite = Value
        End Set
    End Property

#End Region

#Region "Form Level Events"
    ''' <summary>
    ''' Closing through Cancel, Exit or the window frame shows this warning until the add-benefits
    ''' flag is set. Any answer other than OK cancels the close and keeps the form open.
    ''' </summary>
    Private Sub frmHHGuidedScript_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim answer As DialogResult
        ' Reads the tracking record loaded in Load, so it relies on that load having set
        ' GsChangeHouseholdId.
        If Not mParticipant.GsChangeHouseholdId.IsAddBenefitsNewHouseholdDone Then
            answer = MsgBox("Exiting before completing every step will result in participant benefits being out of sync between Spirit and your EBT processor.", MsgBoxStyle.OKCancel, Me.Text)
            If answer <> System.Windows.Forms.DialogResult.OK Then e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Builds a fresh tracking record keyed only by the participant's state WIC id and lets the
    ''' service agent return the stored one, so the flags shown reflect steps saved in earlier
    ''' sessions. Any failure is reported through HandleException and skips the remaining lines. If
    ''' the CInt conversion fails, that includes loading the images.
    ''' </summary>
    Private Sub frmHHGuidedScript_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim GSChangeHouseholdId As New WIC.Participant.GsChangeHouseholdId
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"
        Try
            GSChangeHouseholdId.StateWicId = CInt(mParticipant.StateWicId)
            LoadImages()
            Dim AnotherGSChangeHouseholdId As New WIC.Participant.GsChangeHouseholdId
            ' The record returned by the service replaces the one just built, and RefreshIcons
            ' must come after it to show the saved flags.
            mParticipant.GsChangeHouseholdId = AnotherGSChangeHouseholdId
            mParticipant.GsChangeHouseholdId.StateWicId = CInt(mParticipant.StateWicId)
            mParticipant.GsChangeHouseholdId = Instance.ParticipantServicesAgent.GetGSChangeHouseholdId(mParticipant.GsChangeHouseholdId)
            RefreshIcons()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            GSChangeHouseholdId = Nothing
        End Try
    End Sub

#End Region

#Region "Menu Events"

    ''' <summary>
    ''' Each link and its matching menu item call the same step method. Exceptions from the step are
    ''' reported through HandleException with a fixed caption, and the wait cursor is reset in
    ''' Finally however the step ends.
    ''' </summary>
    Private Sub lnkDetermineNewHH_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDetermineNewHH.LinkClicked
        Try
            Me.Cursor = Cursors.WaitCursor
            DetermineNewHousehold()
        Catch ex As Exception
            HandleException(ex, "Change Household")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub lnkRemoveCurrentBenefits_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRemoveCurrentBenefits.LinkClicked
        Try
            Me.Cursor = Cursors.WaitCursor
            RemoveBenefits()
        Catch ex As Exception
            HandleException(ex, "Change Household")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub lnkRemoveAuthRepCards_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRemoveAuthRepCards.LinkClicked
        Try
            Me.Cursor = Cursors.WaitCursor
            RemoveCards()
        Catch ex As Exception
            HandleException(ex, "Change Household")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub lnkReviewNewHH_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkReviewNewHH.LinkClicked
        Try
            Me.Cursor = Cursors.WaitCursor
            ReviewNewHH()
        Catch ex As Exception
            HandleException(ex, "Change Household")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub lnkAddBenefitsNewHH_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAddBenefitsNewHH.LinkClicked
        Try
            Me.Cursor = Cursors.WaitCursor
            AddBenefitsToNewHousehold()
        Catch ex As Exception
            HandleException(ex, "Change Household")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Menu twin of the matching link handler; both must keep calling the same step method so the
    ''' two entry points behave alike.
    ''' </summary>
    Private Sub miDetermineNewHH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miDetermineNewHH.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            DetermineNewHousehold()
        Catch ex As Exception
            HandleException(ex, "Change Household")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miRemoveCurrentBenefits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miRemoveCurrentBenefits.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            RemoveBenefits()
        Catch ex As Exception
            HandleException(ex, "Change Household")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miRemoveAuthRepCards_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miRemoveAuthRepCards.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            RemoveCards()
        Catch ex As Exception
            HandleException(ex, "Change Household")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miReviewNewHH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miReviewNewHH.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ReviewNewHH()
        Catch ex As Exception
            HandleException(ex, "Change Household")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miAddBenefitsNewHH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miAddBenefitsNewHH.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            AddBenefitsToNewHousehold()
        Catch ex As Exception
            HandleException(ex, "Change Household")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Close raises FormClosing, so the unfinished-steps warning can still cancel this.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.Close()
        Catch ex As Exception
            HandleException(ex, "Change Household")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Same path as the Cancel button, including the closing warning.
    ''' </summary>
    Private Sub miExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miExit.Click
        Try
            Me.Close()
        Catch ex As Exception
            HandleException(ex, "Change Household")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region "Private/Protected Methods"

    ''' <summary>
    ''' Both status images are 24 by 24. Every step picture starts on index 0 until RefreshIcons
    ''' applies the saved flags.
    ''' </summary>
    Private Sub LoadImages()
        Dim tempImageList As ImageList
        Try
            tempImageList = New ImageList
            tempImageList.ImageSize = New Size(24, 24)

            'Load Face Image
            Me.Icon = mResourceManager.GetIcon(4001)

            'Load Status ImageList
            mStatusList.ImageSize = New Size(24, 24)
            With mStatusList.Images
                .Add(mResourceManager.GetImage(33))
                .Add(mResourceManager.GetImage(32))
            End With
            Me.picAddBenefitsToNewHH.Image = mStatusList.Images(0)
            Me.picDetermineNewHH.Image = mStatusList.Images(0)
            Me.picRemoveAuthRepCards.Image = mStatusList.Images(0)
            Me.picRemoveCurrentBenefits.Image = mStatusList.Images(0)
            Me.picReviewNewHH.Image = mStatusList.Images(0)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing while no tracking record is loaded. Otherwise each picture shows image 1 when
    ''' its flag is set and image 0 when it is not.
    ''' </summary>
    Private Sub RefreshIcons()
        Try
            If Not mParticipant.GsChangeHouseholdId Is Nothing Then
                If mParticipant.GsChangeHouseholdId.IsAddBenefitsNewHouseholdDone Then
                    Me.picAddBenefitsToNewHH.Image = mStatusList.Images(1)
                Else
                    Me.picAddBenefitsToNewHH.Image = mStatusList.Images(0)
                End If

                If mParticipant.GsChangeHouseholdId.IsDetermineNewHouseholdDone Then
                    Me.picDetermineNewHH.Image = mStatusList.Images(1)
                Else
                    Me.picDetermineNewHH.Image = mStatusList.Images(0)
                End If
                If mParticipant.GsChangeHouseholdId.IsRemoveCardsDone Then
                    Me.picRemoveAuthRepCards.Image = mStatusList.Images(1)
                Else
                    Me.picRemoveAuthRepCards.Image = mStatusList.Images(0)
                End If

                If mParticipant.GsChangeHouseholdId.IsRemoveBenefitsDone Then
                    Me.picRemoveCurrentBenefits.Image = mStatusList.Images(1)
                Else
                    Me.picRemoveCurrentBenefits.Image = mStatusList.Images(0)
                End If

                If mParticipant.GsChangeHouseholdId.IsReviewNewHHDone Then
                    Me.picReviewNewHH.Image = mStatusList.Images(1)
                Else
                    Me.picReviewNewHH.Image = mStatusList.Images(0)
                End If
                ' The button reads Close only when all five step flags are set; any unset flag
                ' puts it back to Cancel.
                If (mParticipant.GsChangeHouseholdId.IsAddBenefitsNewHouseholdDone And mParticipant.GsChangeHouseholdId.IsDetermineNewHouseholdDone And mParticipant.GsChangeHouseholdId.IsRemoveCardsDone And mParticipant.GsChangeHouseholdId.IsReviewNewHHDone And mParticipant.GsChangeHouseholdId.IsRemoveBenefitsDone) Then
                    btnCancel.Text = "Close"
                Else
                    btnCancel.Text = "Cancel"
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Makes two service calls: the first maps the change record's HouseholdChangeEbtId to a
    ''' household id, and the second loads that household. When the translated id is blank, a new
    ''' empty Household is returned instead of Nothing, so callers get an object either way.
    ''' </summary>
    Public Function GetOldHouseholdRecord() As Household
        Try
            Dim translator As New DRALENIA.BPDS.DataAccess.Translator
            Dim payload As String = ""
            Dim payloadResults As String = ""
            Dim tmpHousehold As New Household
            payloadResults = ServiceInstance.ParticipantServices.GetOldHouseholdId(mParticipant.GsChangeHouseholdId.HouseholdChangeEbtId)
            ' The translator turns the XML reply into the household id string that the blank check
            ' below reads.
            translator.fromXML(payloadResults, payload)
            If payload.Trim.Length > 0 Then
                payloadResults = ServiceInstance.ParticipantServices.GetHousehold(payload)
                translator.fromXML(payloadResults, tmpHousehold)
            End If
            Return tmpHousehold
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Same two-stage lookup as GetOldHouseholdRecord, but it starts from the participant member's
    ''' HouseholdId instead of the change record.
    ''' </summary>
    Public Function GetNewHouseholdRecord() As Household
        Try
            Dim translator As New DRALENIA.BPDS.DataAccess.Translator
            Dim payload As String = ""
            Dim payloadResults As String = ""
            Dim tmpHousehold As New Household
            payloadResults = ServiceInstance.ParticipantServices.GetOldHouseholdId(mParticipant.Member.HouseholdId)
            translator.fromXML(payloadResults, payload)
            If payload.Trim.Length > 0 Then
                payloadResults = ServiceInstance.ParticipantServices.GetHousehold(payload)
                translator.fromXML(payloadResults, tmpHousehold)
            End If
            Return tmpHousehold
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' First step: settles which household the participant moves to and flags the step. When the
    ''' change record already has a HouseholdChangeEbtId but no flag, the flag is set without a
    ''' dialog. When the flag is already set, the user is told and nothing changes. Otherwise the
    ''' household change dialog picks or creates the household.
    ''' </summary>
    Private Sub DetermineNewHousehold()
        Try
            Dim changeHhid As Boolean = False
            Dim IsHhIdChanged As Boolean = False
            Dim needToChangeHhid As Boolean = False
            ' A HouseholdChangeEbtId of zero or less means no change is on record yet, so neither
            ' branch fires and the dialog opens.
            If mParticipant.GsChangeHouseholdId.HouseholdChangeEbtId > 0 And Not mParticipant.GsChangeHouseholdId.IsDetermineNewHouseholdDone Then
                changeHhid = True
            ElseIf mParticipant.GsChangeHouseholdId.HouseholdChangeEbtId > 0 And mParticipant.GsChangeHouseholdId.IsDetermineNewHouseholdDone Then
                MsgBox("You have already completed this step.", MsgBoxStyle.OKOnly, Me.Text)
                Exit Sub
            End If
            If Not changeHhid Then
                Dim frm As New frmChangeHouseholdID
                With frm
                    .Household = mParticipant.Household
                    .StateWicId = mParticipant.StateWicId
                    .ShowDialog(Me)
                    ' Only an OK result counts. Any other result leaves changeHhid False, so
                    ' nothing is flagged or saved.
                    If .DialogResult = System.Windows.Forms.DialogResult.OK Then
                        changeHhid = True
                        If Not .CreatedNewHousehold Then
                            ' For an existing household, the EBT account of the household the
                            ' dialog returned is loaded so its primary card state can be read.
                            Dim payload As String = WIC.ServiceAgents.ServiceInstance.ParticipantServices().LoadEBTHouseholdAccount(.Household.HouseholdId, System.Environment.MachineName, False, mUsrClinicID, mUsrAgencyID)
                            Dim translator As New WIC.Common.DataSetTranslator
                            Dim ds As New dsEBTHouseholdAccount
                            Try
                                translator.CheckForException(payload)
                                Dim sr As New System.IO.StringReader(payload)
                                ds.ReadXml(sr)
                                sr.Dispose()
                            Catch ex As Exception
                                ' An exception whose message contains DT1012 is swallowed, and the
                                ' account is then built from whatever the dataset holds at that
                                ' point; any other failure propagates. Every EBT account load in
                                ' this form uses the same pattern.
                                If ex.Message.Contains("DT1012") = False Then
                                    Throw
                                End If
                            End Try
                            Dim hha As New EBTHouseholdAccount(ds, Environment.MachineName)
                            Dim hasPrimaryAccount As Boolean = hha.HasPrimaryAccount
                            If hasPrimaryAccount Then
                                If hha.CardDisabled(EBTHouseholdAccountActionCode.PrimaryAccountAction) Then
                                    needToChangeHhid = True
                                End If
                            End If
                        Else
                            IsNewHousehold = True
                        End If
                        ' The chosen household takes over the participant's current language
                        ' preference before it replaces the participant's household.
                        .Household.LanguagePreferenceCode = mParticipant.Household.LanguagePreferenceCode
                        mParticipant.Household = .Household

                        ' A missing tracking record, or one with no HouseholdChangeEbtId, is
                        ' reloaded from the service so that the flag set below lands on the stored
                        ' record.
                        If mParticipant.GsChangeHouseholdId Is Nothing OrElse mParticipant.GsChangeHouseholdId.HouseholdChangeEbtId = 0 Then
                            Dim GSChangeHouseholdId As New WIC.Participant.GsChangeHouseholdId
                            mParticipant.GsChangeHouseholdId = GSChangeHouseholdId
                            mParticipant.GsChangeHouseholdId.StateWicId = CInt(mParticipant.StateWicId)
                            mParticipant.GsChangeHouseholdId = Instance.ParticipantServicesAgent.GetGSChangeHouseholdId(mParticipant.GsChangeHouseholdId)
                        End If
                    End If
                    .Dispose()
                End With
            End If
            ' The flag is saved through the service, and the returned record replaces the local
            ' one so later steps read the saved copy.
            If changeHhid = True Then
                mParticipant.GsChangeHouseholdId.SetStatus(ChangeHouseholdIdTypeEnum.DetermineNewHousehold, True)
                mParticipant.GsChangeHouseholdId = Instance.ParticipantServicesAgent.SaveGSChangeHouseholdId(mParticipant.GsChangeHouseholdId)
                RefreshIcons()
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Second step: voids benefits on the old household through the void/replace form. It requires
    ''' the first step and refuses to run a second time.
    ''' </summary>
    Private Sub RemoveBenefits()
        Dim workingHousehold As Household = Nothing
        Try
            ' EarliestMissedStep returns the link text of the first earlier step still open. That
            ' text fills {Unchecked Step} in the resource message, and this link's own text fills
            ' {Clicked Step}.
            Dim nextStep As String = EarliestMissedStep(ChangeHouseholdIdTypeEnum.RemoveBenefits)
            If nextStep <> "" Then
                Dim errorMessage As String = mResourceManager.GetString(10711)
                MsgBox(errorMessage.Replace("{Unchecked Step}", nextStep).Replace("{Clicked Step}", Me.lnkRemoveCurrentBenefits.Text), MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If
            If mParticipant.GsChangeHouseholdId.IsRemoveBenefitsDone Then
                MsgBox("You have already completed this step. Please use the Food Wizard to make any further adjustments.", MsgBoxStyle.OKOnly, Me.Text)
                Exit Sub
            End If
            ' The old household is swapped in so the account load and the void form work on it,
            ' while workingHousehold keeps the caller's household for restoring.
            workingHousehold = mParticipant.Household
            mParticipant.Household = GetOldHouseholdRecord()

            Dim payload As String
            ' Loads the old household's account without the secondary cardholder flag.
            payload = ServiceInstance.ParticipantServices.LoadEBTHouseholdAccount(mParticipant.Household.HouseholdId, Environment.MachineName(), False, mUsrClinicID, mUsrAgencyID)
            Dim translator As New WIC.Common.DataSetTranslator
            Dim ds As New dsEBTHouseholdAccount

            Try
                translator.CheckForException(payload)
                Dim sr As New System.IO.StringReader(payload)
                ds.ReadXml(sr)
                sr.Dispose()
            Catch ex As Exception
                If ex.Message.Contains("DT1012") = False Then
                    Throw
                End If
            End Try

            ' Create EBT Object
            Dim hha As New EBTHouseholdAccount(ds, Environment.MachineName)
            mEbtHouseholdAccount = hha
            Dim frm As New frmEBTVoidReplaceBenefits
            With frm
                .EBTHouseholdAccount = mEbtHouseholdAccount ' Pass the EBTHouseholdAccount to the form
                .Participant = mParticipant
                .ShowDialog(Me)
                ' Only an OK from the void form flags the step; cancelling leaves the step open
                ' for another try.
                If .DialogResult = System.Windows.Forms.DialogResult.OK Then
                    ' We have sent the command to disable the old card and issue EBT benefits
                    ' so we'll save this ID as done and then refresh only if user clicks ok on
                    ' the confirmation window
                    mParticipant.GsChangeHouseholdId.SetStatus(ChangeHouseholdIdTypeEnum.RemoveBenefits, True)
                    mParticipant.GsChangeHouseholdId = Instance.ParticipantServicesAgent.SaveGSChangeHouseholdId(mParticipant.GsChangeHouseholdId)
                    RefreshIcons()
                End If
                ' Restoring here and then clearing workingHousehold stops Finally from restoring a
                ' second time. If anything throws before this point, Finally puts the caller's
                ' household back.
                mParticipant.Household = workingHousehold
                workingHousehold = Nothing
                .Dispose()
            End With
        Catch ex As Exception
            Throw ex
        Finally
            If Not workingHousehold Is Nothing Then mParticipant.Household = workingHousehold
        End Try
    End Sub

    ''' <summary>
    ''' Third step: on the old household's account, disables or re-points the cards that concern the
    ''' moving participant, then shows the demographics form in remove-cards mode. It requires the
    ''' first two steps and, unlike them, has no already-done check, so it can be run again.
    ''' </summary>
    Private Sub RemoveCards()
        Dim workingHousehold As Household = Nothing
        Try
            Dim nextStep As String = EarliestMissedStep(ChangeHouseholdIdTypeEnum.RemoveCards)
            If nextStep <> "" Then
                Dim errorMessage As String = mResourceManager.GetString(10711)
                MsgBox(errorMessage.Replace("{Unchecked Step}", nextStep).Replace("{Clicked Step}", Me.lnkRemoveAuthRepCards.Text), MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If
            workingHousehold = mParticipant.Household
            ' Swaps in the old household the same way the benefits step does, with the same
            ' restore rule at the end and in Finally.
            mParticipant.Household = GetOldHouseholdRecord()
            Dim frm As New frmEBTHouseholdDemo
            Dim VoidCalled = False
            Dim UpdateCalled = False
            Dim pAuthRepName = String.Empty
            Dim mAuthRepName = String.Empty
            Dim lAuthRepName = String.Empty

            Dim IsSecondaryCardHolder As Boolean = False
            ' A non-blank alternate cardholder id makes the load include the secondary cardholder.
            If mParticipant.Household.EbtAlternateCardholderID.Trim.Length > 0 Then
                IsSecondaryCardHolder = True
            End If
            Dim payload As String
            payload = ServiceInstance.ParticipantServices.LoadEBTHouseholdAccount(mParticipant.Household.HouseholdId, Environment.MachineName(), IsSecondaryCardHolder, mUsrClinicID, mUsrAgencyID)
            Dim translator As New WIC.Common.DataSetTranslator
            Dim ds As New dsEBTHouseholdAccount

            Try
                translator.CheckForException(payload)
                Dim sr As New System.IO.StringReader(payload)
                ds.ReadXml(sr)
                sr.Dispose()
            Catch ex As Exception
                If ex.Message.Contains("DT1012") = False Then
                    Throw
                End If
            End Try

            ' Create EBT Object
            Dim hha As New EBTHouseholdAccount(ds, Environment.MachineName)
            mEbtHouseholdAccount = hha

            Dim ea As WIC.Participant.dsEBTHouseholdAccount.EBTAccountRow
            ' set card numbers to blank in demographic record if this is the household change transaction
            ea = ds.EBTAccount.FindByPrimaryAltIndicator("01")
            If Not ea Is Nothing Then
                ea.CardNumber = ""
            End If
            ea = ds.EBTAccount.FindByPrimaryAltIndicator("04")
            If Not ea Is Nothing Then
                ea.CardNumber = ""
            End If
            Dim hhmember As WIC.Participant.Members
            ' Without an active primary account according to HasQUALATIAAccount, nothing is
            ' disabled or updated and no form is shown. The step is still flagged below, with an
            ' explanatory message.
            Dim HasactivePrimaryAccount As Boolean = mEbtHouseholdAccount.HasQUALATIAAccount(EBTHouseholdAccountActionCode.PrimaryAccountAction)
            If HasactivePrimaryAccount Then
                ' Members of the old household. hhmember(0) supplies the new primary cardholder's
                ' details further down, so the update branches rely on at least one member being
                ' returned.
                hhmember = Instance.ParticipantServicesAgent.GetHouseholdMembers(mParticipant.Household.HouseholdId)
                With frm
                    .Participant = mParticipant
                    .ServiceSite = mServiceSite
                    .IsHHChangeGuidedScript = True
                    .IsRemoveCards = True
                    .EBTHouseholdAccount = mEbtHouseholdAccount
                    ' With no members left, each account the household has, primary and alternate,
                    ' is disabled.
                    If hhmember.Count = 0 Then
                        If mEbtHouseholdAccount.HasPrimaryAccount Then
                            mEbtHouseholdAccount.DisableAccount(EBTHouseholdAccountActionCode.PrimaryAccountAction)
                            VoidCalled = True
                        End If
                        If mEbtHouseholdAccount.HasAlternateAccount Then
                            mEbtHouseholdAccount.DisableAccount(EBTHouseholdAccountActionCode.AlternateAccountAction)
                            VoidCalled = True
                        End If
                    Else
                        ' When the participant is exactly the alternate cardholder, the alternate
                        ' account is disabled.
                        If mParticipant.StateWicId = mParticipant.Household.EbtAlternateCardholderID Then
                            mEbtHouseholdAccount.DisableAccount(EBTHouseholdAccountActionCode.AlternateAccountAction)
                            VoidCalled = True
                        End If
                        ' InStr also matches when the participant's id is only part of the
                        ' alternate cardholder id. An exact match passes here as well, so this
                        ' branch and the one above can both disable the alternate account.
                        If InStr(mParticipant.Household.EbtAlternateCardholderID, mParticipant.StateWicId) > 0 Then
                            ' Mid from position 1 returns the whole string, so AuthRepCardID is
                            ' the length of EbtPrimaryCardholderID written as text. A length of 2,
                            ' for example, gives "2" and picks the AltRep1 names. Any length other
                            ' than 1, 2 or 3 leaves the three name variables as they were.
                            Dim AuthRepCardID As String = Mid(CStr(Len(mParticipant.Household.EbtPrimaryCardholderID)), 1)
                            If AuthRepCardID = CStr(1) Then
                                pAuthRepName = mParticipant.Household.AuthRepFirstName
                                mAuthRepName = mParticipant.Household.AuthRepMiddleInitial
                                lAuthRepName = mParticipant.Household.AuthRepLastName
                            ElseIf AuthRepCardID = CStr(2) Then
                                pAuthRepName = mParticipant.Household.AltRep1FirstName
                                mAuthRepName = mParticipant.Household.AltRep1MiddleInitial
                                lAuthRepName = mParticipant.Household.AltRep1LastName
                            ElseIf AuthRepCardID = CStr(3) Then
                                pAuthRepName = mParticipant.Household.AltRep2FirstName
                                mAuthRepName = mParticipant.Household.AltRep2MiddleInitial
                                lAuthRepName = mParticipant.Household.AltRep2LastName
                            End If
                            ' CheckOtherMembers compares the chosen names with the same three rep
                            ' name sets they were read from. The alternate account is disabled
                            ' only when none of those sets matches the names.
                            If Not CheckOtherMembers(pAuthRepName, mAuthRepName, lAuthRepName) Then
                                mEbtHouseholdAccount.DisableAccount(EBTHouseholdAccountActionCode.AlternateAccountAction)
                                VoidCalled = True
                            End If
                        End If
                        ' When the participant is the primary cardholder, the primary account's
                        ' demographics are rewritten. The name, birth date and clinic come from
                        ' the first remaining member, and the phone, mailing address and language
                        ' come from the household.
                        If mParticipant.StateWicId = mParticipant.Household.EbtPrimaryCardholderID Then
                            mEbtHouseholdAccount.UpdateDemographics(EBTHouseholdAccountActionCode.PrimaryAccountAction, mParticipant.Household.Telephone1, hhmember(0).FirstName, hhmember(0).MiddleInitial, hhmember(0).LastName, mParticipant.Household.MailAddress, "", mParticipant.Household.MailCity, mParticipant.Household.MailState, mParticipant.Household.MailZip, hhmember(0).DateOfBirth, hhmember(0).ClinicId, mParticipant.Household.LanguagePreferenceCode)
                            UpdateCalled = True
                        End If
                        ' Uses the same length-based rep selection as above, this time keyed on
                        ' the primary cardholder id. When no rep set matches, the primary
                        ' demographics get the first member's details.
                        If InStr(mParticipant.Household.EbtPrimaryCardholderID, mParticipant.StateWicId) > 0 Then
                            Dim AuthRepCardID As String = Mid(CStr(Len(mParticipant.Household.EbtPrimaryCardholderID)), 1)
                            If AuthRepCardID = CStr(1) Then
                                pAuthRepName = mParticipant.Household.AuthRepFirstName
                                mAuthRepName = mParticipant.Household.AuthRepMiddleInitial
                                lAuthRepName = mParticipant.Household.AuthRepLastName
                            ElseIf AuthRepCardID = CStr(2) Then
                                pAuthRepName = mParticipant.Household.AltRep1FirstName
                                mAuthRepName = mParticipant.Household.AltRep1MiddleInitial
                                lAuthRepName = mParticipant.Household.AltRep1LastName
                            ElseIf AuthRepCardID = CStr(3) Then
                                pAuthRepName = mParticipant.Household.AltRep2FirstName
                                mAuthRepName = mParticipant.Household.AltRep2MiddleInitial
                                lAuthRepName = mParticipant.Household.AltRep2LastName
                            End If
                            If Not CheckOtherMembers(pAuthRepName, mAuthRepName, lAuthRepName) Then
                                mEbtHouseholdAccount.UpdateDemographics(EBTHouseholdAccountActionCode.PrimaryAccountAction, mParticipant.Household.Telephone1, hhmember(0).FirstName, hhmember(0).MiddleInitial, hhmember(0).LastName, mParticipant.Household.MailAddress, "", mParticipant.Household.MailCity, mParticipant.Household.MailState, mParticipant.Household.MailZip, hhmember(0).DateOfBirth, hhmember(0).ClinicId, mParticipant.Household.LanguagePreferenceCode)
                                UpdateCalled = True
                            End If
                        End If
                    End If
                    If VoidCalled Then
                        .GuidedScriptCardDisabled = True
                    End If
                    If UpdateCalled Then
                        .GuidedScriptCardUpdated = True
                        ' This changes the swapped-in old household object, not the caller's
                        ' household that is restored below.
                        mParticipant.Household.EbtPrimaryCardholderID = hhmember(0).StateWicId
                    End If
                    .EBTHouseholdAccount = mEbtHouseholdAccount
                    .ShowDialog(Me)
                End With
            End If
            ' The step is flagged when nothing was disabled, when the user confirmed the form with
            ' OK, or when there was no active primary account. If the form never opened, its
            ' DialogResult is None, so one of the other two conditions decides.
            If Not VoidCalled Or frm.DialogResult = System.Windows.Forms.DialogResult.OK Or HasactivePrimaryAccount = False Then
                mParticipant.GsChangeHouseholdId.SetStatus(ChangeHouseholdIdTypeEnum.RemoveCards, True)
                mParticipant.GsChangeHouseholdId = Instance.ParticipantServicesAgent.SaveGSChangeHouseholdId(mParticipant.GsChangeHouseholdId)
                Me.RefreshIcons()
                If HasactivePrimaryAccount = False Then
                    MsgBox("There are no cards to remove because there was no EBT account.", MsgBoxStyle.OKOnly, Me.Text)
                End If
            End If
            ' Restores the caller's household and clears workingHousehold so Finally does not
            ' restore it again.
            mParticipant.Household = workingHousehold
            workingHousehold = Nothing
            hhmember = Nothing
            frm.Dispose()
        Catch ex As Exception
            Throw ex
        Finally
            If Not workingHousehold Is Nothing Then mParticipant.Household = workingHousehold
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the given names, each trimmed, match all three name parts of the
    ''' authorized rep or of either alternate rep. It reads mParticipant.Household, which during the
    ''' card step is the swapped-in old household.
    ''' </summary>
    Public Function CheckOtherMembers(ByVal firstName As String, ByVal middleInitial As String, ByVal lastName As String) As Boolean
        Dim IsAuthMember As Boolean = False
        Try
            If mParticipant.Household.AuthRepFirstName.Trim = firstName.Trim AndAlso mParticipant.Household.AuthRepMiddleInitial.Trim = middleInitial.Trim AndAlso mParticipant.Household.AuthRepLastName.Trim = lastName.Trim Then
                IsAuthMember = True
            End If
            If mParticipant.Household.AltRep1FirstName.Trim = firstName.Trim AndAlso mParticipant.Household.AltRep1MiddleInitial.Trim = middleInitial.Trim AndAlso mParticipant.Household.AltRep1LastName.Trim = lastName.Trim Then
                IsAuthMember = True
            End If
            If mParticipant.Household.AltRep2FirstName.Trim = firstName.Trim AndAlso mParticipant.Household.AltRep2MiddleInitial.Trim = middleInitial.Trim AndAlso mParticipant.Household.AltRep2LastName.Trim = lastName.Trim Then
                IsAuthMember = True
            End If

        Catch ex As Exception
            Throw ex
        End Try
        Return IsAuthMember
    End Function


    ''' <summary>
    ''' Fourth step: runs the new household's demographics setup and records its result. There is no
    ''' already-done check, and the flag is set to whatever NewHHDemographicsSetUp returns, so
    ''' rerunning this step can clear an earlier success.
    ''' </summary>
    Private Sub ReviewNewHH()
        Try

            Dim nextStep As String = EarliestMissedStep(ChangeHouseholdIdTypeEnum.ReviewNewHouseholdDemographics)
            If nextStep <> "" Then
                Dim errorMessage As String = mResourceManager.GetString(10711)
                MsgBox(errorMessage.Replace("{Unchecked Step}", nextStep).Replace("{Clicked Step}", Me.lnkReviewNewHH.Text), MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If

            ' Update the demographic record here and show form
            ' and see if we need to remove cards
            If NewHHDemographicsSetUp() Then
                mParticipant.GsChangeHouseholdId.SetStatus(ChangeHouseholdIdTypeEnum.ReviewNewHouseholdDemographics, True)
            Else
                mParticipant.GsChangeHouseholdId.SetStatus(ChangeHouseholdIdTypeEnum.ReviewNewHouseholdDemographics, False)
            End If
            ' Saved in both cases, so a False outcome is stored as well.
            mParticipant.GsChangeHouseholdId = Instance.ParticipantServicesAgent.SaveGSChangeHouseholdId(mParticipant.GsChangeHouseholdId)
            RefreshIcons()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Last step. When ReissueFullBenefits is set, the participant's previously issued benefits are
    ''' prorated, distributed and issued as full benefits. Otherwise, the items voided from the old
    ''' household are rebuilt into an EBT issuance and a direct-ship issuance. Both paths finish in
    ''' the shared issue, save and print block at the bottom, which also flags the step.
    ''' </summary>
    Private Sub AddBenefitsToNewHousehold()
        Try
            Dim bIssued As Boolean = True
            Dim issueMessage As String
            Dim fiil As FoodInstrumentIssuanceList
            Dim ui As frmEBTIssuance
            Dim isIssued As Boolean
            Dim fisil As FoodInstrumentSetListItems
            Dim cp As CheckProcess
            Dim misg As MemberIssuanceList
            Dim frp As frmReviewFoodPrescription
            Dim xfrIssuanceSet As MemberIssuanceList
            Dim membIssue As MemberIssuance
            Dim bIsuance As BenefitsIssuance
            Dim bItem As BenefitsIssuanceItem
            Dim food_dl As FooddistributionItems
            Dim continueProration As Integer
            Dim p_Food As FoodItem

            ' Passing 4 checks the first four step flags in order and names the earliest
            ' unfinished one.
            issueMessage = EarliestMissedStep(4)
            If issueMessage <> "" Then
                Dim errorMessage As String = mResourceManager.GetString(10711)
                MsgBox(errorMessage.Replace("{Unchecked Step}", issueMessage).Replace("{Clicked Step}", Me.lnkAddBenefitsNewHH.Text), MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If

            If mParticipant.GsChangeHouseholdId.IsAddBenefitsNewHouseholdDone Then
                MsgBox("You have already completed this step. Please use the Food Wizard to make any further adjustments.", MsgBoxStyle.OKOnly, Me.Text)
                Exit Sub
            End If

            ui = New frmEBTIssuance

            fisil = New FoodInstrumentSetListItems
            fiil = New FoodInstrumentIssuanceList

            If mParticipant.GsChangeHouseholdId.ReissueFullBenefits Then
                ' The prescription review form is shown for information only; its result does not
                ' affect what follows.
                frp = New frmReviewFoodPrescription(Me.Icon, Me.Text, mParticipant)
                frp.ShowDialog()
                If Not frp Is Nothing Then
                    frp.Dispose()
                    frp = Nothing
                End If

                ' The CheckProcess set to PreviousEbtCards supplies the member list, the
                ' qualification, the transfer and the distribution used below.
                cp = New WIC.Windows.FoodInstruments.CheckProcess(mUsrClinicID, mUsrAgencyID)
                cp.IssuanceType = WIC.Windows.FoodInstruments.CheckProcess.IssuanceTypeEnum.PreviousEbtCards
                misg = cp.GetMembersInfos(mParticipant.Household.HouseholdId)
                xfrIssuanceSet = New MemberIssuanceList
                ' Only the first member entry whose StateWicId matches the participant is kept.
                For Each membIssue In misg
                    If membIssue.StateWicId = mParticipant.StateWicId Then
                        xfrIssuanceSet.Add(membIssue)
                        Exit For
                    End If
                Next

                ' Everything from here reads xfrIssuanceSet(0), so at least one qualifying entry
                ' is assumed.
                xfrIssuanceSet = cp.GetQualifiedMembers(xfrIssuanceSet, True, False)
                'Check to see if there are any benefits to be transferred
                cp.GetBenefitToXfer(xfrIssuanceSet(0))

                If xfrIssuanceSet(0).BenefitsIssuanceSet.Count = 0 Then
                    MsgBox("No benefits were previously issued to this participant.", MsgBoxStyle.Information, Me.Text)
                    bIssued = False
                Else
                    ' Each benefit set takes the proration value as its package size. An item is
                    ' marked direct-ship only when its food item has exactly one distribution item
                    ' and that item allows direct shipping.
                    For Each bIsuance In xfrIssuanceSet(0).BenefitsIssuanceSet
                        bIsuance.PackageSize = mParticipant.GsChangeHouseholdId.FoodPackageProration
                        For Each bItem In bIsuance.BenefitsIssuanceItems
                            food_dl = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodDistributionItemsForFoodItem(bItem.FooditemID, False)
                            If food_dl.Count = 1 AndAlso food_dl(0).AllowDirectShip Then
                                bItem.DirectShip = True
                            End If
                        Next
                    Next

                    Dim noLessThanMinimumProration As New StringBuilder
                    Dim prorationExclusionCount As Integer = 0
                    Dim foodLookup As New FoodInfo
                    Dim foodItemHash As New Dictionary(Of Integer, String)

                    ' Find any food items that are being excluded from the proration
                    If mParticipant.GsChangeHouseholdId.FoodPackageProration <> "0" Then
                        For Each bItem In xfrIssuanceSet(0).BenefitsIssuanceSet(0).BenefitsIssuanceItems
                            If bItem.CanProrate Then
                                p_Food = foodLookup.GetFoodItem(bItem.FooditemID)
                                continueProration = 0
                                continueProration = cp.ProrateFoodItem(bItem, mParticipant.GsChangeHouseholdId.FoodPackageProration)
                                If bItem.ItemQuantity = 0 And continueProration = 2 And foodItemHash.ContainsKey(p_Food.FoodItemId) = False Then
                                    noLessThanMinimumProration.Append(vbNewLine & p_Food.Description & " - (" & p_Food.FoodItemId & ")")
                                    prorationExclusionCount += 1
                                End If
                            End If
                        Next
                    End If
                    ' When every item of the first set is excluded, that set is cleared and
                    ' nothing is issued. For example, three items all prorated to 0 give a count
                    ' of 3, which equals the item count. A partial exclusion only lists the
                    ' dropped items and carries on.
                    If prorationExclusionCount = xfrIssuanceSet(0).BenefitsIssuanceSet(0).BenefitsIssuanceItems.Count And prorationExclusionCount > 0 Then
                        MsgBox("The calculated proration on all the food items on the benefit for " & xfrIssuanceSet(0).BenefitsIssuanceSet(0).FDTU.ToString("MM/dd/yyyy") & "-" & _
                               xfrIssuanceSet(0).BenefitsIssuanceSet(0).LDTU.ToString("MM/dd/yyyy") & " are below the Minimum Proration Quantity " & vbCrLf & _
                               "and the quantity to distribute has been set to zero based on the Proration Rule." + vbCrLf + _
                               vbCrLf + _
                               "Benefits could not be issued to the new household.")
                        xfrIssuanceSet(0).BenefitsIssuanceSet.Clear()
                        bIssued = False
                    ElseIf prorationExclusionCount > 0 Then
                        Dim strBenefitStartEndMonth As New StringBuilder
                        strBenefitStartEndMonth.Append(vbNewLine + vbNewLine + xfrIssuanceSet(0).ParticipantDisplay)
                        strBenefitStartEndMonth.Append(noLessThanMinimumProration.ToString())
                        Dim message As String = "Food items listed below will not appear on the prorated benefit set. Their calculated proration is below the Minimum Proration Quantity and the quantity to distribute has been set to zero based on the Proration Rule."
                        MessageBox.Show(message + strBenefitStartEndMonth.ToString(), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    ' now see if we have benefits to distribute
                    Dim newFiil As New FoodInstrumentIssuanceList

                    ' Distribution runs only if a benefit set survived; otherwise newFiil stays
                    ' the empty list created just above.
                    If xfrIssuanceSet(0).BenefitsIssuanceSet.Count > 0 Then newFiil = cp.DistributeFoodInstrumentsForHousehold(xfrIssuanceSet, False)
                    If Not newFiil Is Nothing AndAlso newFiil.Count > 0 Then
                        If newFiil.HasDirectShipItems Then
                            ' Direct-ship items need the user's selection. Any result other than
                            ' OK ends the step without flagging it, after disposing both forms.
                            Dim dsFrm As New frmDirectShippedItems(newFiil, True)

                            dsFrm.ShowDialog()
                            Select Case dsFrm.DialogResult
                                Case System.Windows.Forms.DialogResult.OK
                                    newFiil = dsFrm.FoodInstrumentIssuanceList ' Get user selected direct shipments
                                Case Else
                                    dsFrm.Dispose()
                                    ui.Dispose()
                                    Exit Sub
                            End Select
                            dsFrm.Dispose()

                            ' fiil, which the bottom block saves and prints, is replaced only
                            ' here. Without direct-ship items it stays the empty list created
                            ' earlier, so only the EBT issuance goes out.
                            fiil = BenefitsHelper.SplitDirectShipmentIssuances(newFiil) ' Move merge direct shipments
                        End If

                        If newFiil Is Nothing OrElse newFiil.Count = 0 Then
                            bIssued = False
                        Else

                            ' The issuance form receives the distributed list, its milk-aggregated
                            ' version, and an EBT issuance built from the aggregated table.
                            ui.EBTIssuanceMode = EBTBenefitMessageMode.IssueFullBenefits
                            ui.OrginalFIIssuanceList = newFiil
                            ui.AggregatedFIIssuanceList = cp.AggregateMilkToGallons(newFiil)

                            ui.EBTIssuance = New WIC.FoodInstruments.EBTIssuance(cp.ConvertFIIssuanceListToEBTIssuanceAggregatedTable(ui.AggregatedFIIssuanceList))
                        End If
                    ElseIf prorationExclusionCount = 0 Then
                        ' Reached only when nothing was distributed and no item was excluded by
                        ' proration.
                        MsgBox("Could not issue benefits to new household.", MsgBoxStyle.Information, Me.Text)
                        bIssued = False
                    End If

                End If
            Else
                Dim ebtissuance As New dsEBTIssuance
                Dim eBTIssuanceList As New dsEBTIssuance
                Dim ds As New System.Data.DataSet


                ' Item details are fetched for the change record's HouseholdChangeEbtId, with 3 as
                ' the second argument.
                ds = WIC.ServiceAgents.ServiceInstance.ParticipantServices.GetFoodInstrumentItemDetails(CType(mParticipant.GsChangeHouseholdId.HouseholdChangeEbtId, String), CType(3, String))

                ' No voided items means nothing to reissue. The step is flagged here, but isIssued
                ' still starts True below, so the bottom block flags and saves it again and shows
                ' the closing message.
                If ds.Tables(0).Rows.Count = 0 Then
                    MsgBox("There are no benefits to issue because there were no benefits voided from the old Household.", MsgBoxStyle.Information, Me.Text)
                    mParticipant.GsChangeHouseholdId.SetStatus(ChangeHouseholdIdTypeEnum.AddBenefitsToNewHousehold, True)
                    mParticipant.GsChangeHouseholdId = Instance.ParticipantServicesAgent.SaveGSChangeHouseholdId(mParticipant.GsChangeHouseholdId)
                    RefreshIcons()
                    bIssued = False
                Else

                    'get food info
                    Dim dv As DataView
                    Dim fsc As String
                    Dim l_StartDate As String
                    Dim l_EndDate As String
                    dv = ds.Tables(0).DefaultView

                    ' l_StartDate holds the participant's state WIC id and fills the StateWICID
                    ' column. l_EndDate is today's date as text and fills FDTU.
                    l_StartDate = mParticipant.StateWicId
                    l_EndDate = CType(DateTime.Today, String)

                    fisil = Instance.FoodInstrumentServiceAgent.GetOutstandingSets(mParticipant.StateWicId, l_EndDate, True)

                    ' After the ascending sort, fisil(0) has the earliest LastUseDate, which
                    ' becomes the LDTU of every row built below. At least one outstanding set must
                    ' exist.
                    fisil.Sort("LastUseDate", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                    fsc = CType(fisil(0).LastUseDate, String)


                    Dim fd As FoodInstrument
                    Dim eDRow As System.Data.DataRowView

                    ' Each voided item goes to eBTIssuanceList when its food instrument is
                    ' direct-shipped, and to ebtissuance otherwise. Rows are merged on state WIC
                    ' id, both dates, category and subcategory: two rows with the same category
                    ' and subcategory and quantities 2 and 3 become one row of 5. Items whose food
                    ' instrument is not found are skipped.
                    For Each eDRow In dv
                        fd = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodInstrumentByID(CType(eDRow("FoodInstrumentId"), String))
                        If Not fd Is Nothing Then
                            If fd.DeliverySystemType = WIC.Common.Enums.DeliverySystemType.DirectShipment Then
                                Dim b As Boolean = False
                                'search for it
                                For Each ir As dsEBTIssuance.IssuanceListRow In eBTIssuanceList.IssuanceList
                                    If ir.StateWICID = l_StartDate And ir.FDTU = CType(l_EndDate, Date) And ir.LDTU = CType(fsc, Date) And ir.Category = eDRow("FoodCategoryCd") And _
                                        ir.SubCategory = eDRow("FoodSubcategoryCd") Then
                                        'add it
                                        ir.Quantity = ir.Quantity + eDRow("ItemQuantity")
                                        b = True
                                        Exit For
                                    End If
                                Next
                                'add the row
                                If b = False Then
                                    eBTIssuanceList.IssuanceList.AddIssuanceListRow(l_StartDate, CType(l_EndDate, Date), CType(fsc, Date), CType(eDRow("FoodCategoryCd"), String), CType(eDRow("FoodSubcategoryCd"), String), CType(eDRow("ItemQuantity"), String))
                                End If
                            Else
                                Dim b As Boolean = False
                                'search for it
                                For Each ir As dsEBTIssuance.IssuanceListRow In ebtissuance.IssuanceList
                                    If ir.StateWICID = l_StartDate And ir.FDTU = CType(l_EndDate, Date) And ir.LDTU = CType(fsc, Date) And ir.Category = eDRow("FoodCategoryCd") And _
                                        ir.SubCategory = eDRow("FoodSubcategoryCd") Then
                                        'add it
                                        ir.Quantity = ir.Quantity + eDRow("ItemQuantity")
                                        b = True
                                        Exit For
                                    End If
                                Next
                                'add the row
                                If b = False Then
                                    ebtissuance.IssuanceList.AddIssuanceListRow(l_StartDate, CType(l_EndDate, Date), CType(fsc, Date), CType(eDRow("FoodCategoryCd"), String), CType(eDRow("FoodSubcategoryCd"), String), CType(eDRow("ItemQuantity"), String))
                                End If
                            End If
                        End If
                    Next

                    ' With no EBT rows the issuance form is not shown, but the direct-ship items
                    ' below can still be saved.
                    If ebtissuance.IssuanceList.Rows.Count = 0 Then
                        bIssued = False
                    End If
                    ui.EBTIssuanceMode = EBTBenefitMessageMode.IssueFoodIssuanceItems
                    ' Only the non-direct-ship rows go to the EBT issuance form.
                    ui.EBTIssuance = New WIC.FoodInstruments.EBTIssuance(ebtissuance)

                    'convert the ebtissuancelist to a fiil
                    Dim obj As New CheckProcess(mUsrClinicID, mUsrAgencyID)
                    ' The direct-ship rows become a food instrument issuance list.
                    fiil = obj.ConvertEBTIssuanceListToFIIssuanceList(eBTIssuanceList)

                    'set the states
                    For Each issuance As FoodInstrumentIssuance In fiil
                        For Each fis As FoodInstrumentSet In issuance.FoodInstrumentSets
                            For Each firow As FoodInstrument In fis.FoodInstruments
                                ' Every instrument in the converted list is marked as a direct
                                ' shipment before the user picks which ones to send.
                                firow.DeliverySystemType = WIC.Common.Enums.DeliverySystemType.DirectShipment
                            Next
                        Next
                    Next

                    If Not fiil Is Nothing AndAlso fiil.Count > 0 Then
                        Dim dirForm As New frmDirectShippedItems(fiil, False)

                        dirForm.ShowDialog()
                        Select Case dirForm.DialogResult
                            Case System.Windows.Forms.DialogResult.OK ' Pressed Yes
                                ' On OK, the user's selection replaces the list; any other result
                                ' ends the step unflagged, after disposing both forms.
                                fiil = dirForm.FoodInstrumentIssuanceList ' Get user selected items
                            Case Else ' Pressed No
                                dirForm.Dispose()
                                ui.Dispose()
                                Exit Sub
                        End Select
                        dirForm.Dispose()
                    End If
                End If
            End If


            ' ok at this point we have a fiil - display EBTIssuance if at least one fiil row exists 
            isIssued = True
            ' isIssued becomes False only when the issuance form was shown and did not return
            ' AllOK. If the form was skipped, the save and the flag below still run.
            If bIssued Then
                ui.ShowDialog()
                If ui.SendReturnCode <> EBTIssuanceReturnCode.AllOK Then isIssued = False
            End If

            If isIssued Then
                If Not fiil Is Nothing AndAlso fiil.Count > 0 Then
                    ' The list returned by the save replaces fiil, and that returned list is what
                    ' gets printed.
                    fiil = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveFoodInstrumentIssuances(fiil, False)

                    Dim cpr As New WIC.Windows.FoodInstruments.CheckProcess(mUsrClinicID, mUsrAgencyID)
                    Try
                        cpr.PrintDirectShipOrdersAndReceipts(fiil)
                    Catch ex As Exception
                        ' A missing-file error while printing is reported and the step still
                        ' completes. Any other print error propagates after the issuances were
                        ' saved, and the step stays unflagged.
                        If ex.Message.Contains("file could not be found") Then
                            HandleException(ex, Me.Text)
                        Else
                            Throw ex
                        End If
                    End Try
                End If

                ' Reached on both paths whenever the issuance form was skipped or returned AllOK.
                mParticipant.GsChangeHouseholdId.SetStatus(ChangeHouseholdIdTypeEnum.AddBenefitsToNewHousehold, True)
                mParticipant.GsChangeHouseholdId = Instance.ParticipantServicesAgent.SaveGSChangeHouseholdId(mParticipant.GsChangeHouseholdId)
                RefreshIcons()
                ' The message title drops the first four characters of the form's caption, so the
                ' caption needs at least four characters.
                MsgBox("Future benefits were voided.  Click Issue Benefits from the participant folder to reissue future benefits.", MsgBoxStyle.OKOnly, Me.Text.Substring(4))
            End If

            ui.Dispose()
            ui = Nothing
            fisil = Nothing
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Loads and reviews the new household's EBT account. If QUALATIA has no primary account for it, the
    ''' primary account is enabled and the household is treated as new. In that case a primary
    ''' demographic record is also built from the participant when none exists.
    ''' </summary>
    Private Function NewHHDemographicsSetUp() As Boolean
        Dim NewHHInfo As Boolean = False
        ' Create EBT HH Demo Object
        Dim rDemoHouseholdAccount As WIC.Participant.dsEBTHouseholdAccount
        ' Loads the account for mParticipant.Household, which after the first step is the new
        ' household.
        Dim payload As String = WIC.ServiceAgents.ServiceInstance.ParticipantServices.LoadEBTHouseholdAccount(mParticipant.Household.HouseholdId, Environment.MachineName(), False, mUsrClinicID, mUsrAgencyID)
        Dim translator As New WIC.Common.DataSetTranslator
        rDemoHouseholdAccount = New dsEBTHouseholdAccount

        Try
            translator.CheckForException(payload)
            Dim sr As New System.IO.StringReader(payload)
            rDemoHouseholdAccount.ReadXml(sr)
            sr.Dispose()
        Catch ex As Exception
            If ex.Message.Contains("DT1012") = False Then
                Throw
            End If
        End Try
        ' Create EBT Object
        Dim hha As New EBTHouseholdAccount(rDemoHouseholdAccount, Environment.MachineName)
        mEbtHouseholdAccount = hha
        Try


            ' if NewHH is not is QUALATIA and has no demo info then create the record for the infant account
            If Not NewHHInQUALATIA() Then ' Check if new hh is in QUALATIA
                If mEbtHouseholdAccount.DataSet.EBTAccount.Rows.Count = 0 Then
                    ' Rebuilt from the dataset loaded at the top of this function. The demographic
                    ' row uses the participant member's details, with dashes stripped from the
                    ' phone number.
                    mEbtHouseholdAccount = New EBTHouseholdAccount(rDemoHouseholdAccount, Environment.MachineName)
                    'Add demographic info to infant into QUALATIA
                    mEbtHouseholdAccount.AddDemographicInfo(mParticipant.Household.HouseholdId, EBTHouseholdAccountActionCode.PrimaryAccountAction, mParticipant.Household.Telephone1.Replace("-", ""), mParticipant.Member.FirstName, mParticipant.Member.MiddleInitial, mParticipant.Member.LastName, mParticipant.Household.MailAddress, "", mParticipant.Household.MailCity, mParticipant.Household.MailState, mParticipant.Household.MailZip, mParticipant.Member.DateOfBirth, mParticipant.Member.ClinicId, CChar(mParticipant.Household.LanguagePreferenceCode))
                End If
                ' The primary account is enabled whether or not a demographic row had to be added.
                mEbtHouseholdAccount.EnableAccount(EBTHouseholdAccountActionCode.PrimaryAccountAction)
                IsNewHousehold = True
            End If
            Dim ea As WIC.Participant.dsEBTHouseholdAccount.EBTAccountRow
            ' set card numbers to blank in demographic record if this is the household change transaction
            ea = mEbtHouseholdAccount.DataSet.EBTAccount.FindByPrimaryAltIndicator("01")
            If Not ea Is Nothing Then
                ea.CardNumber = ""
            End If
            ea = mEbtHouseholdAccount.DataSet.EBTAccount.FindByPrimaryAltIndicator("04")
            If Not ea Is Nothing Then
                ea.CardNumber = ""
            End If
            Dim frm As New frmEBTHouseholdDemo
            With frm
                .Participant = mParticipant
                .ServiceSite = mServiceSite
                .IsHHChangeGuidedScript = True
                .IsNewHousehold = IsNewHousehold
                .EBTHouseholdAccount = mEbtHouseholdAccount
                .ShowDialog(Me)
            End With
            ' Read the primary account state now, from the object the demo form just worked on.
            ' The NewHHInQUALATIA call below replaces mEbtHouseholdAccount with a fresh load, so this
            ' read must stay before it.
            Dim NewSPIRITPCardholderID As String = mEbtHouseholdAccount.GetSPIRITPCardholderID(EBTHouseholdAccountActionCode.PrimaryAccountAction)
            ' Either signal from the reviewed object is enough to count the review as done.
            If mEbtHouseholdAccount.HasPrimaryAccount() Or NewSPIRITPCardholderID <> "" Then
                NewHHInfo = True
            End If
            ' The review counts as done when the reviewed account has a primary account or a
            ' SPIRIT primary cardholder id, or when a fresh load shows the household in QUALATIA.
            If NewHHInQUALATIA() Then
                NewHHInfo = True
            End If
            frm.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return NewHHInfo
    End Function

    ''' <summary>
    ''' Loads the household's account and reports whether it has a QUALATIA primary account. It also
    ''' assigns mEbtHouseholdAccount, replacing whatever object was there.
    ''' </summary>
    Private Function NewHHInQUALATIA() As Boolean
        Dim result As Boolean = False
        Try
            ' Create EBT HH Demo Object
            Dim rDemoHouseholdAccount As WIC.Participant.dsEBTHouseholdAccount
            ' Uses the same secondary-cardholder rule as the card step: a non-blank alternate
            ' cardholder id turns it on.
            Dim IsSecondaryCardHolder As Boolean = False
            If mParticipant.Household.EbtAlternateCardholderID.Trim.Length > 0 Then
                IsSecondaryCardHolder = True
            End If
            Dim payload As String = WIC.ServiceAgents.ServiceInstance.ParticipantServices.LoadEBTHouseholdAccount(mParticipant.Household.HouseholdId, Environment.MachineName(), IsSecondaryCardHolder, mUsrClinicID, mUsrAgencyID)
            Dim translator As New WIC.Common.DataSetTranslator
            rDemoHouseholdAccount = New dsEBTHouseholdAccount

            Try
                translator.CheckForException(payload)
                Dim sr As New System.IO.StringReader(payload)
                rDemoHouseholdAccount.ReadXml(sr)
                sr.Dispose()
            Catch ex As Exception
                If ex.Message.Contains("DT1012") = False Then
                    Throw
                End If
            End Try
            ' Create EBT Object
            Dim hha As New EBTHouseholdAccount(rDemoHouseholdAccount, Environment.MachineName)
            mEbtHouseholdAccount = hha
            ' The answer comes from the freshly loaded account, which stays in
            ' mEbtHouseholdAccount after the call.
            result = mEbtHouseholdAccount.HasQUALATIAAccount(EBTHouseholdAccountActionCode.PrimaryAccountAction)
        Catch ex As Exception
            Throw ex
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Returns the link text of the first unfinished step that comes before the given step, or an
    ''' empty string when all of them are done. A value above 0 checks the household choice, above 1
    ''' also removing benefits, above 2 removing cards, and above 3 the review. With 4, as the
    ''' add-benefits step passes, the first four flags are checked in order and the first unset one
    ''' wins.
    ''' </summary>
    Private Function EarliestMissedStep(ByVal ChangeHouseholdIdStep As ChangeHouseholdIdTypeEnum) As String
        Dim nextStep As String = ""

        If Not mParticipant.GsChangeHouseholdId.IsDetermineNewHouseholdDone And ChangeHouseholdIdStep > 0 Then
            nextStep = lnkDetermineNewHH.Text
        ElseIf nextStep = "" And Not mParticipant.GsChangeHouseholdId.IsRemoveBenefitsDone And ChangeHouseholdIdStep > 1 Then
            nextStep = lnkRemoveCurrentBenefits.Text
        ElseIf nextStep = "" And Not mParticipant.GsChangeHouseholdId.IsRemoveCardsDone And ChangeHouseholdIdStep > 2 Then
            nextStep = lnkRemoveAuthRepCards.Text
        ElseIf nextStep = "" And Not mParticipant.GsChangeHouseholdId.IsReviewNewHHDone And ChangeHouseholdIdStep > 3 Then
            nextStep = lnkReviewNewHH.Text
        ElseIf nextStep = "" And Not mParticipant.GsChangeHouseholdId.IsAddBenefitsNewHouseholdDone And ChangeHouseholdIdStep > 4 Then
            nextStep = lnkAddBenefitsNewHH.Text
        End If
        Return nextStep
    End Function

#End Region

End Class
