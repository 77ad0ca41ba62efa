' Runs a two-page wizard that records a vendor compliance buy. The participant page
' (ctlParticipantInfo) comes first and the food-prescription page (ctlFoodPrescription) second,
' and Next and Back switch between them. Load either reads a saved buy by occurrence ID and shows
' it read-only, where only Void and Close work, or seeds a new ComplianceBuy from mOccurence. The
' handlers share mComplianceBuy, mParticipant and mHouseHold: LoadParticipant copies the
' participant page into mParticipant, and PrepareIssuance saves the buy before Send creates
' benefits or Issue EBT opens the issuance dialog. When a service site can issue EBT, a household
' and EBT account can be set up first, and the buy's HouseHoldID later decides whether Void also
' sends an EBT void.
Imports WIC.Common.Utilities.EBTHouseholdAccountActionCode
Imports WIC.Common
Imports WIC.Common.Utilities.EBTIssuanceReturnCode
Imports WIC.Common.Utilities
Imports WIC.FoodInstruments
Imports WIC.LocalCache
Imports WIC.Participant
Imports WIC.ServiceAgents
Imports WIC.Shared.Security
Imports WIC.Utilities
Imports WIC.Utilities.Mapping
Imports WIC.Vendor
Imports WIC.Windows.FoodInstruments
Imports WIC.Windows.Participant
Imports WIC.Windows.Reporting
Imports WIC.Windows.Reporting.PrintProcessUtilities
Imports WIC.Vqs.BusinessObjects
Imports WIC.Windows.Common
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS


Partial Public Class frmComplianceBuyWizard

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Returns True only when the business rule allows compliance buys. Otherwise message 5087 is
    ''' shown under this form's title and False is returned.
    ''' </summary>
    Public Overrides Function CheckPreConditionsOK() As Boolean
        If BusinessRules.ShowComplianceBuy() Then
            Return True
        End If
        Dim resource As New WIC.Common.ResourceManager
        MessageBox.Show(resource.GetString(5087), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Return False
    End Function

#Region "Constants, Variables, Enums"
    ''' <summary>
    ''' Every new buy created in Load gets this value as its ProgramCode.
    ''' </summary>
    Private Const WICProgramCode As String = "0"
    Private mComplianceBuy As WIC.Vendor.ComplianceBuy ' object containing the data entered by the user
    Private mParticipant As WIC.Participant.Participant
    ''' <summary>
    ''' Becomes True once the participant has an EBT household, either because Next finds a
    ''' household on mParticipant or because the setup dialog returns OK. Next uses it to decide
    ''' whether Issue EBT is shown.
    ''' </summary>
    Private mEBTSetup As Boolean = False
    ''' <summary>
    ''' Holds the household tied to the buy. Load reads it from the service when the buy already has
    ''' a HouseHoldID, and Setup EBT Card creates and saves one otherwise. LoadParticipant attaches
    ''' it to mParticipant only while HouseHoldID is non-empty.
    ''' </summary>
    Private mHouseHold As WIC.Participant.Household

    Private mAgencyID As String ' hold onto the agencyId from the login
    Private mClinicID As String ' hold onto the clinicId from the login
    ''' <summary>
    ''' Built anew for this machine on each Setup EBT Card click; LoadEbtFromSpirit fills it and the
    ''' EBT household dialog receives it.
    ''' </summary>
    Private mEbtHouseholdAccount As EBTHouseholdAccount


#End Region

#Region "Methods"

    ''' <summary>
    ''' Reads every cached service site without a filter and returns True at the first one that can
    ''' issue EBT, or False when none can. Load (Edit mode), Next and Back use it to decide which
    ''' EBT buttons appear.
    ''' </summary>
    Private Function AnyEBTClinics() As Boolean

        Dim resultBoolean As Boolean

        Dim localData As New LocalCache.LocalReferenceData
        Dim sites As New WIC.Utilities.ServiceSites
        Try
            localData.GetData(LocalReferenceData.TableEnum.ServiceSite, ServiceSiteMapping.GetMappings, sites, Nothing, False)
            For Each site As ServiceSite In sites
                If site.CanIssueEbt Then
                    resultBoolean = True
                    Exit For
                End If
            Next
            Return resultBoolean
        Catch ex As Exception
            Throw ex
        Finally
            sites = Nothing
            localData = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Sets up the wizard according to the base form's mFormMode. Display loads the saved buy and
    ''' locks both pages; any other mode starts a new buy from mOccurence. On any exception the
    ''' error is shown and the form closes itself once it is activated.
    ''' </summary>
    Private Sub frmComplianceBuyWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor

        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "13700")

        Dim xmlTranslator As New Translator
        Try
            Me.Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.Benefit)

            'Get the agencyID and clinicID from the CurrentStaffMember that logged in
            mAgencyID = ApplicationManager.CurrentStaffMember.Location.AgencyId
            mClinicID = ApplicationManager.CurrentStaffMember.Location.ClinicId
            mComplianceBuy = New ComplianceBuy
            With ctlParticipantInfo
                .LoadWicCategories()
            End With


            ' Ensure the form has been saved and some way to get the ComplianceBuy object
            If mFormMode = WIC.Windows.Common.FormModeTypeEnum.Display Then
                ' Display mode relies on mOccurence being a saved occurrence whose ID keys the
                ' stored buy.
                Dim occurenceID As Integer = mOccurence.OccurenceID
                xmlTranslator.fromXML(ServiceAgents.ServiceInstance.VendorServices.GetComplianceBuy(occurenceID), mComplianceBuy)
                ctlParticipantInfo.ComplianceBuy = mComplianceBuy

                ctlParticipantInfo.Enabled = False
                ctlFoodPrescription.Enabled = False
                btnCancel.Visible = False
                btnSend.Visible = False
                Dim chkStatus As String = String.Empty
                ' The reply is translated into a string and converted with CBool, so only a
                ' Boolean text such as True or False converts; any other text throws, and the form
                ' closes through the handler below.
                xmlTranslator.fromXML(ServiceAgents.ServiceInstance.VendorServices.HasUnvoidedChecks(mComplianceBuy.StateWicId), chkStatus)
                ' Enable void button if in system 
                btnVoid.Enabled = CBool(chkStatus)
                Me.CancelButton = btnClose
            Else
                'It is new, so start with the basics:
                '   1) vendorID
                '   2) dueDate or actionDate for the occurence
                '   3) updateRecordCode 
                With mComplianceBuy
                    .VendorId = mOccurence.VendorId
                    .ActionDate = mOccurence.ActionDate
                    .UpdateRecordCode = mOccurence.UpdateRecordCode
                    ' The participant ID for a new buy is requested from the vendor service rather
                    ' than entered by the user.
                    .StateWicId = ServiceAgents.ServiceInstance.VendorServices.GetParticipantId
                    .ProgramCode = WICProgramCode
                End With
                ctlParticipantInfo.ComplianceBuy = mComplianceBuy
                ' Send stays disabled until Next has loaded prescriptions. Void and Close belong
                ' to Display mode, so Cancel answers the Escape key here.
                btnSend.Enabled = False
                btnVoid.Visible = False
                btnClose.Visible = False
                Me.CancelButton = btnCancel

            End If

            ' HouseHoldID is read with Length, so it must not be Nothing. A non-empty ID means the
            ' buy already has a household, which is loaded so LoadParticipant can attach it.
            If mComplianceBuy.HouseHoldID.Length > 0 Then
                mHouseHold = New WIC.Participant.Household
                xmlTranslator.fromXML(ServiceAgents.ServiceInstance.ParticipantServices.GetHousehold(mComplianceBuy.HouseHoldID), mHouseHold)
            End If

            ' EBT setup is offered in Edit mode when some site issues EBT, or in any mode when a
            ' household was loaded. Its enabled state then copies btnVoid.Enabled, which only the
            ' Display branch sets from the unvoided-check lookup. Issue EBT stays hidden until
            ' Next.
            If (mFormMode = Common.FormModeTypeEnum.Edit AndAlso AnyEBTClinics()) OrElse
                IsNothing(mHouseHold) = False Then
                btnSetupEBTCard.Enabled = True
                btnSetupEBTCard.Visible = True

                btnSetupEBTCard.Enabled = btnVoid.Enabled
                btnIssueEBT.Enabled = False
                btnIssueEBT.Visible = False
            End If


        Catch ex As Exception
            HandleException(ex, Me.Text)
            ' Closing waits for the first Activated event, which runs btnClose_Click once the form
            ' is shown; the Finally block still restores the cursor.
            AddHandler Me.Activated, AddressOf btnClose_Click
            Exit Sub
        Finally

            xmlTranslator = Nothing
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Moves from the participant page to the food-prescription page. In Edit mode the participant
    ''' page is verified first; if that throws, the wizard stays on the first page. The
    ''' prescriptions are then fetched for the participant ID, first use date and birth date, and
    ''' mParticipant, the buy and the food control all share them.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Me.Cursor = Cursors.WaitCursor
        Dim xmlTranslator As New Translator
        Try
            'Move on to the food prescription
            Dim foodPres As WIC.FoodInstruments.FoodPrescriptions
            'Load Needs to occur before we could do any checks on the data
            LoadParticipant()


            If Me.mFormMode = Common.FormModeTypeEnum.Edit Then
                ctlParticipantInfo.Verify()
                mComplianceBuy = ctlParticipantInfo.ComplianceBuy
                foodPres = New WIC.FoodInstruments.FoodPrescriptions()
                xmlTranslator.fromXML(ServiceAgents.ServiceInstance.FoodInstrumentServices.GetFoodPrescriptions(mComplianceBuy.StateWicId, mComplianceBuy.FirstDateToUse, mComplianceBuy.DateOfBirth), foodPres)
                mParticipant.FoodPrescriptions = foodPres
                mComplianceBuy.FoodPrescriptions = foodPres
                ctlFoodPrescription.Participant = mParticipant
                ctlFoodPrescription.IsComplianceBuy = True
                ctlFoodPrescription.FirstDateToUse = mComplianceBuy.FirstDateToUse
                btnSend.Enabled = True
            Else
                ' Need to pass participant object to ctlFoodInstruments
                mParticipant.FoodPrescriptions = mComplianceBuy.FoodPrescriptions
                ctlFoodPrescription.Participant = mParticipant
                ctlFoodPrescription.ShowPreviousPrescriptions = True

            End If
            ctlParticipantInfo.Visible = False
            ctlFoodPrescription.Visible = True
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, CStr(590))

            btnNext.Enabled = False
            btnBack.Enabled = True
            ' A household on mParticipant, attached by LoadParticipant or Setup EBT Card, marks
            ' EBT as set up.
            If Not IsNothing(mParticipant.Household) Then
                mEBTSetup = True
            End If
            ' With EBT sites present, setup gives way to Issue EBT once EBT is set up. Issue EBT
            ' can be clicked only in Edit mode. Send stays enabled only when it is hidden: in Edit
            ' mode Send is visible and so becomes disabled, while in Display mode it is hidden and
            ' becomes enabled.
            If AnyEBTClinics() Then
                btnSetupEBTCard.Enabled = False
                btnSetupEBTCard.Visible = False
                If mEBTSetup Then
                    If mFormMode = Common.FormModeTypeEnum.Edit Then
                        btnIssueEBT.Enabled = True
                    End If
                    btnIssueEBT.Visible = True
                    btnSend.Enabled = Not btnSend.Visible
                End If
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
            Exit Sub
        Finally
            xmlTranslator = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Copies the participant page's current buy into mParticipant.Member. It creates the
    ''' participant and member on first use and overwrites their fields on every call. Next and
    ''' Setup EBT Card call it before they use mParticipant.
    ''' </summary>
    Private Sub LoadParticipant()
        Dim newPPI As WIC.Participant.PostPartumInfant

        If IsNothing(mParticipant) Then
            mParticipant = New WIC.Participant.Participant
        End If
        If IsNothing(mParticipant.Member) Then
            mParticipant.Member = New WIC.Participant.Member
        End If
        With mParticipant.Member
            .StateWicId = ctlParticipantInfo.ComplianceBuy.StateWicId
            .FirstName = ctlParticipantInfo.ComplianceBuy.FirstName
            .LastName = ctlParticipantInfo.ComplianceBuy.LastName
            .DateOfBirth = ctlParticipantInfo.ComplianceBuy.DateOfBirth
            .WicStatusCode = ctlParticipantInfo.ComplianceBuy.WicStatusCode
            .AgencyId = ctlParticipantInfo.ComplianceBuy.AgencyId
            .ClinicId = ctlParticipantInfo.ComplianceBuy.ServiceSiteId

            'Set the other necessary properties so that the food instruments will be right
            If .WicStatusCode <> WIC.Common.Enums.WicStatusCode.Infant And .WicStatusCode <> WIC.Common.Enums.WicStatusCode.Child Then
                .GenderCode = "F"

                If .WicStatusCode = WIC.Common.Enums.WicStatusCode.BreastFeeding Then
                    newPPI = New WIC.Participant.PostPartumInfant
                    newPPI.AmountBreastfeedingCode = "1"
                    If mParticipant.PostPartumInfants Is Nothing Then
                        mParticipant.PostPartumInfants = New WIC.Participant.PostPartumInfants
                    End If
                    mParticipant.PostPartumInfants.Add(newPPI)
                End If
            End If
        End With

        mParticipant.StateWicId = mParticipant.Member.StateWicId
        ' HouseHoldID is non-empty only after Load reads a saved buy that has one, or after Setup
        ' EBT Card copies the new household's ID.
        If mComplianceBuy.HouseHoldID.Length > 0 Then
            mParticipant.Household = mHouseHold
        End If
    End Sub
    ''' <summary>
    ''' Voids the displayed buy. It first requires Modify permission on the Benefit feature and a
    ''' Yes to the confirmation, where No is the default button. A buy with a household sends an EBT
    ''' void first and is voided only if that succeeds; a buy without one is voided directly.
    ''' </summary>
    Private Sub btnVoid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVoid.Click
        ' Call method to void Compliance buy follow up, and save it all.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Check access level before performing any process
            If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Modify, WIC.Security.FeatureTypeEnum.Benefit) Then
                If MsgBox(ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.VoidConfirm), MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                    'void EBT first, if necessary.
                    If mComplianceBuy.HouseHoldID.Length > 0 Then
                        Dim cp As New CheckProcess(mClinicID, mAgencyID)
                        ' Need to determine which card to tell QUALATIA to void.
                        Dim qualatiaItemSet As New dsQUALATIAScriptItem

                        Dim returnCode As EBTIssuanceReturnCode


                        ' Both branches send the same void and differ only in whether qualatiaItemSet
                        ' is the first or second script-item argument. A FirstDateToUse equal to
                        ' today falls to Case Else.
                        Select Case mComplianceBuy.FirstDateToUse 'from dialog
                            Case Is > Today.Date
                                'bottom card then top card 
                                returnCode = cp.SendEBTVoid("0", mComplianceBuy.HouseHoldID, New dsQUALATIAScriptItem, qualatiaItemSet, mComplianceBuy.StateWicId, String.Empty, False, False, EBTCardType.CaseFedTfnp1, False)

                            Case Else
                                'top card then bottom card
                                returnCode = cp.SendEBTVoid("0", mComplianceBuy.HouseHoldID, qualatiaItemSet, New dsQUALATIAScriptItem, mComplianceBuy.StateWicId, String.Empty, False, False, EBTCardType.CaseFedTfnp1, False)

                        End Select

                        ' Success voids the buy and closes with OK. A commerce-card send success
                        ' closes with OK without voiding the buy record. A data failure or any
                        ' other code throws, so HandleException reports it and the form stays open
                        ' for another try.
                        Select Case returnCode
                            Case EBTIssuanceReturnCode._Success
                                ' if successful, update complianceBuy object to void.
                                VoidComplianceBuy()
                                Me.DialogResult = DialogResult.OK
                            Case EBTIssuanceReturnCode.CommerceCardSendSuccess
                                ' note that void was not successful, but an EBT interface is not set up
                                Me.DialogResult = DialogResult.OK

                            Case EBTIssuanceReturnCode.CommerceCardSendDataFailure
                                ' raise an exception so the user can try again.
                                Throw New Exception("A data error was encountered with the following details: " & cp.QualatiaErrorCode)
                            Case Else ' CommerceCardSendFailure or unexpected response
                                ' raise an exception so the user can try again.
                                Throw New Exception("Unexpected return code from EBT void process: " & returnCode.ToString)
                        End Select

                    Else
                        'No HouseHold, only need to void the complianceBuy.

                        VoidComplianceBuy()
                        Me.DialogResult = DialogResult.OK
                    End If
                End If
            Else
                MsgBox(ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.VoidNotAllowed), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)

            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Returns to the participant page, first copying any prescriptions edited in the food control
    ''' back onto mParticipant and the buy. While the buy holds at least one prescription, birth
    ''' date and WIC status stay locked; with none, or with Nothing, both become editable again.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            'Turn the ctlFoodinstruments into ctlParticipantInfo if participant argument is not null
            If ctlFoodPrescription.Participant IsNot Nothing Then
                mParticipant.FoodPrescriptions = ctlFoodPrescription.Participant.FoodPrescriptions
                mComplianceBuy.FoodPrescriptions = mParticipant.FoodPrescriptions
            End If


            ' In Edit mode Send is disabled again until Next reloads the prescriptions.
            If Me.mFormMode = Common.FormModeTypeEnum.Edit Then
                btnSend.Enabled = False
            End If


            ctlFoodPrescription.Visible = False
            If mComplianceBuy.FoodPrescriptions IsNot Nothing Then
                If mComplianceBuy.FoodPrescriptions.Count > 0 Then
                    ctlParticipantInfo.uccDateofBirth.ReadOnly = True
                    ctlParticipantInfo.cboWicStatus.Enabled = False
                Else
                    ctlParticipantInfo.uccDateofBirth.ReadOnly = False
                    ctlParticipantInfo.cboWicStatus.Enabled = True

                End If
            Else
                ctlParticipantInfo.uccDateofBirth.ReadOnly = False
                ctlParticipantInfo.cboWicStatus.Enabled = True

            End If
            ctlParticipantInfo.Visible = True
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, CStr(13700))
            btnBack.Enabled = False
            btnNext.Enabled = True
            ' With EBT sites present, setup is offered again and Issue EBT is hidden, reversing
            ' what Next set.
            If AnyEBTClinics() Then
                btnSetupEBTCard.Enabled = True
                btnSetupEBTCard.Visible = True

                btnIssueEBT.Enabled = False
                btnIssueEBT.Visible = False
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
            Exit Try
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Saves the buy through PrepareIssuance and then creates its benefits. Any failure is shown
    ''' and the form stays open, including the FormVerificationException raised when there are no
    ''' prescriptions. If benefit creation throws, PrepareIssuance has already saved the buy.
    ''' </summary>
    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        ' Call method to create benefit and log issuance.  Then close screen.
        Me.Cursor = Cursors.WaitCursor

        Dim cp As New CheckProcess(mClinicID, mAgencyID)
        Try

            PrepareIssuance() 'takes care of checking each material db field,
            cp.CreateBenefitsForCompliance(mComplianceBuy)

            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
            Exit Sub

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmComplianceBuyWizard_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        mComplianceBuy = Nothing
    End Sub

    ''' <summary>
    ''' Deletes any prescriptions stored for the participant ID when the buy holds some, then closes
    ''' with Cancel. Issue EBT also calls this directly, passing Nothing for both arguments.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' close screen if user clicks cancel in edit mode.
        'this button is only available while the form is in an edit mode
        Me.Cursor = Cursors.WaitCursor
        Try
            If mComplianceBuy.FoodPrescriptions IsNot Nothing AndAlso mComplianceBuy.FoodPrescriptions.Count > 0 Then
                ServiceAgents.ServiceInstance.FoodInstrumentServices.DeleteFoodPrescriptions(mComplianceBuy.StateWicId)
            End If

            Me.DialogResult = DialogResult.Cancel
        Catch ex As Exception
            HandleException(ex, Me.Text)
            Exit Try
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Creates and saves a household if none exists, attaches it to mParticipant, builds a fresh
    ''' EBT account and shows the EBT household dialog. In Edit mode the participant page must
    ''' verify first, so a verification failure stops before anything is saved.
    ''' </summary>
    Private Sub btnSetupEBTCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetupEBTCard.Click
        Try
            'Set up the ebt household account here
            LoadParticipant()

            If mFormMode = Common.FormModeTypeEnum.Edit Then
                ctlParticipantInfo.Verify()
            End If


            If IsNothing(mHouseHold) Then
                'create a minimal household record
                mHouseHold = New WIC.Participant.Household
                Dim ld As New LocalMunicipalities
                Dim ref As New LocalCache.LocalReferenceData

                ' The county and municipality codes come from the first cached local municipality,
                ' so an empty cache stops setup with an exception.
                ref.GetData(LocalReferenceData.TableEnum.Municipality, LocalMunicipalityMapping.GetMappings, ld, Nothing, False)
                If ld.Count < 1 Then Throw New Exception("No local municipalities defined.")
                With mHouseHold
                    ' Fixed values fill the address, contact and language fields; only the
                    ' authorized representative's name comes from what the user entered.
                    .Address = "Compliance Buy"
                    .State = "."
                    .Zip = "00000"
                    .Telephone1 = "0000000000"
                    .CountyCode = ld(0).CountyCode
                    .LegalMunicipalityCode = ld(0).LegalMunicipalityId
                    .LocalMunicipalityCode = ld(0).LocalMunicipalityId
                    .MailAddress = "Compliance Buy"
                    .MailCity = "Washington"
                    .MailState = "DC"
                    .MailZip = "20460"
                    .LearnedOfWicCode = "."
                    .Language1Code = Enums.LanguageCode._99
                    .Language1Read = True
                    .Language1Spoken = True
                    .LanguagePreferenceCode = Enums.LanguageCode._99
                    .CreateUserId = String.Empty
                    .AuthRepFirstName = Me.ctlParticipantInfo.ComplianceBuy.AuthrepFirstName
                    .AuthRepMiddleInitial = Me.ctlParticipantInfo.ComplianceBuy.AuthRepMiddleInitial
                    .AuthRepLastName = Me.ctlParticipantInfo.ComplianceBuy.AuthRepLastName

                End With

                Dim xmlTranslator As New Translator
                Dim xmlAttr As String = String.Empty
                Dim xmlResp As String
                ' The household is saved at once and replaced by the translated reply. Its
                ' HouseholdId is later copied onto the buy and passed to the EBT account.
                xmlTranslator.toXML(mHouseHold, xmlAttr)
                xmlResp = ServiceAgents.ServiceInstance.ParticipantServices.SaveHousehold(xmlAttr)
                xmlTranslator.fromXML(xmlResp, mHouseHold)

            End If
            mParticipant.Household = mHouseHold
            mEbtHouseholdAccount = New EBTHouseholdAccount(New dsEBTHouseholdAccount, Environment.MachineName)
            ' ProduceCard makes LoadEbtFromSpirit check the primary cardholder ID.
            LoadEbtFromSpirit(mParticipant, ProduceCard)

            Dim frmEBTSetup As New Windows.Participant.frmEBTHouseholdDemo()
            With frmEBTSetup
                .IsComplianceBuy = True
                .Participant = mParticipant
                .ServiceSite = GetServiceSiteByClinicID(ctlParticipantInfo.ComplianceBuy.ServiceSiteId)
                .EBTHouseholdAccount = mEbtHouseholdAccount
            End With
            ' The dialog's OK result records whether setup succeeded. In Edit mode a non-OK result
            ' detaches the household from the participant. In every other case the household ID is
            ' copied onto the buy, which later makes Void send an EBT void.
            mEBTSetup = frmEBTSetup.ShowDialog = System.Windows.Forms.DialogResult.OK
            If mEBTSetup = False AndAlso mFormMode = Windows.Common.FormModeTypeEnum.Edit Then
                mParticipant.Household = Nothing
            Else
                'set the complaince buy to the householdID
                mComplianceBuy.HouseHoldID = mHouseHold.HouseholdId
            End If
            frmEBTSetup.Dispose()


        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Saves the buy through PrepareIssuance and then hands it to the EBT issuance dialog in
    ''' compliance mode. The dialog's send return code decides whether the wizard closes.
    ''' </summary>
    Private Sub btnIssueEBT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIssueEBT.Click
        Me.Cursor = Cursors.WaitCursor

        Dim cp As New CheckProcess(mClinicID, mAgencyID)
        Try
            PrepareIssuance() 'takes care of checking each material db field,

            Dim issuanceForm As New frmEBTIssuance
            With issuanceForm
                .ComplianceBuy = mComplianceBuy
                .EBTIssuanceMode = EBTBenefitMessageMode.Compliance
                .IsComplianceBuy = True
            End With
            ' EBT part of the compliance process beginning at this screen:   (according to the spec ComplianceBuySpecification, Section 3.2)

            issuanceForm.ShowDialog()

            ' The buy is already saved when this runs; a success code closes the wizard with OK.
            Select Case issuanceForm.SendReturnCode
                Case IsNothing(issuanceForm.SendReturnCode) ' User cancelled due to data problems or validation

                    btnCancel_Click(Nothing, Nothing)
                    Exit Sub
                Case EBTIssuanceReturnCode._Success  'Succeeded
                    Me.DialogResult = DialogResult.OK
            End Select

        Catch ex As Exception
            HandleException(ex, Me.Text)
            Exit Sub

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Fills mEbtHouseholdAccount for the given action code. ProduceCard checks the household's
    ''' primary cardholder ID, and any other code checks the alternate one. If that ID contains an
    ''' underscore, the first name, middle initial and last name come from elements 1 to 3 of
    ''' GetProxyName's result; otherwise they come from the participant's member.
    ''' mEbtHouseholdAccount, mParticipant.Household and mHouseHold must be set first, as Setup EBT
    ''' Card does.
    ''' </summary>
    Public Sub LoadEbtFromSpirit(ByVal participant As WIC.Participant.Participant, ByVal actionCode As EBTHouseholdAccountActionCode)
        Dim householdName As String = String.Empty
        Dim memberMiddleInitial As String = String.Empty
        Dim memberLastName As String = String.Empty

        If actionCode = EBTHouseholdAccountActionCode.ProduceCard Then
            If InStr(mParticipant.Household.EbtPrimaryCardholderID, "_") > 0 Then
                Dim proxyName() As String = mEbtHouseholdAccount.GetProxyName(participant, EBTHouseholdAccountActionCode.ProduceCard)
                householdName = proxyName(1)
                memberMiddleInitial = proxyName(2)
                memberLastName = proxyName(3)
            Else
                householdName = participant.Member.FirstName
                memberMiddleInitial = participant.Member.MiddleInitial
                memberLastName = participant.Member.LastName
            End If
        Else

            If InStr(mParticipant.Household.EbtAlternateCardholderID, "_") > 0 Then
                Dim proxyName() As String = mEbtHouseholdAccount.GetProxyName(participant, EBTHouseholdAccountActionCode.AuthorizedSignatory)
                householdName = proxyName(1)
                memberMiddleInitial = proxyName(2)
                memberLastName = proxyName(3)
            Else
                householdName = participant.Member.FirstName
                memberMiddleInitial = participant.Member.MiddleInitial
                memberLastName = participant.Member.LastName
            End If
        End If

        mEbtHouseholdAccount.LoadFromSpirit(mHouseHold.HouseholdId, actionCode, participant.Household.Telephone1,
         householdName,
         memberMiddleInitial,
         memberLastName,
         participant.Household.MailAddress,
         String.Empty,
         participant.Household.MailCity,
         participant.Household.MailState,
         participant.Household.MailZip, participant.Member.DateOfBirth, participant.Member.ClinicId,
         participant.Household.LanguagePreferenceCode)
    End Sub

    ''' <summary>
    ''' Finds the cached service site whose ServiceSiteId equals clinicId and returns the first
    ''' match. With no match, or after a handled error, it returns the new empty ServiceSite instead
    ''' of Nothing.
    ''' </summary>
    Private Function GetServiceSiteByClinicID(ByVal clinicId As String) As WIC.Utilities.ServiceSite

        Dim localData As New LocalCache.LocalReferenceData
        Dim sites As New WIC.Utilities.ServiceSites
        Dim theFilters As New Filters
        Dim user As New WIC.Shared.Security.ApplicationManager()
        Dim theServiceSite As New WIC.Utilities.ServiceSite

        Try
            theFilters.Add(New Filter("ServiceSiteId", OperatorType.Equal, clinicId), ComparerType.And)
            localData.GetData(LocalReferenceData.TableEnum.ServiceSite, ServiceSiteMapping.GetMappings, sites, theFilters, False)

            If sites.Count > 0 Then
                theServiceSite = sites.Item(0)
            End If

            localData = Nothing
            sites = Nothing

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

        Return theServiceSite

    End Function

    ''' <summary>
    ''' Validates and saves the buy before any issuance. It takes the prescriptions from the food
    ''' control and, when there are none, throws a FormVerificationException holding a Caution rule
    ''' tied to that control's Tag. Otherwise it serializes the buy and saves it. A positive
    ''' mParentId saves it as a followup of that parent, otherwise as a new vendor event; either way
    ''' the returned ID becomes ComplianceBuyId and the reply replaces mOccurence.
    ''' </summary>
    Private Sub PrepareIssuance()

        Dim xmlTranslator As New Translator
        Dim xmlAttr As String
        Dim ruleList As New Rules
        Dim resources As New ResourceManager


        ClearHalo()
        ruleList.Clear()
        If Not ctlFoodPrescription.Participant Is Nothing Then
            mComplianceBuy.FoodPrescriptions = ctlFoodPrescription.Participant.FoodPrescriptions
        End If
        Dim [continue] As Boolean = True
        If mComplianceBuy.FoodPrescriptions Is Nothing Then
            [continue] = False
        Else
            If mComplianceBuy.FoodPrescriptions.Count = 0 Then
                [continue] = False
            End If
        End If
        If [continue] = False Then
            ruleList.Add(Rule.LevelTypeEnum.Caution, resources.GetString(10482),
                      CStr(String.Empty), CStr(ctlFoodPrescription.Tag))
            Throw New FormVerificationException(ruleList)

        End If
        ' The vendor ID is reset from the occurrence just before the buy is serialized, so the
        ' saved XML carries it.
        mComplianceBuy.VendorId = mOccurence.VendorId
        xmlAttr = String.Empty
        xmlTranslator.toXML(mComplianceBuy, xmlAttr)
        xmlTranslator = New Translator
        If mParentId > 0 Then
            'need to save a followup activity
            Dim fua As New WIC.Vendor.FollowupActivity
            Dim xmlResp As String = ServiceAgents.ServiceInstance.VendorServices.SaveComplianceBuyFollowup(mOccurence.StartDate, mParentId, mParentIsAnEvent, xmlAttr)
            xmlTranslator.fromXML(xmlResp, fua)
            mComplianceBuy.ComplianceBuyId = fua.FollowUpActivityId
            mOccurence = fua
        Else
            'need to save a VendorEvent
            Dim ve As New WIC.Vendor.VendorEvent
            Dim xmlResp As String = ServiceAgents.ServiceInstance.VendorServices.SaveComplianceBuy(mOccurence.StartDate, mOccurence.Description, xmlAttr)
            xmlTranslator.fromXML(xmlResp, ve)
            mComplianceBuy.ComplianceBuyId = ve.EventId
            mOccurence = ve
        End If

        resources = Nothing
        xmlTranslator = Nothing
        ruleList = Nothing
    End Sub

    ''' <summary>
    ''' Voids the buy by participant ID and records the name of the logged-in staff member.
    ''' </summary>
    Private Sub VoidComplianceBuy()
        ServiceAgents.ServiceInstance.VendorServices.VoidComplianceBuy(mComplianceBuy.StateWicId, ApplicationManager.CurrentStaffMember.Identity.Name)
    End Sub
#End Region

End Class
