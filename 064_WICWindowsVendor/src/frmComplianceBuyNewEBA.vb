' Implements a dialog that registers a compliance buy participant and sets up the household's EBT
' account. The load handler creates a ComplianceBuy with a placeholder state WIC ID and hands that
' same object to ctlParticipantInfo, so whatever the user enters lands in the shared object.
' Create then runs in order: build the participant and fetch a new state WIC ID, verify the entry,
' create and save a placeholder household if none exists, fill an EBTHouseholdAccount, show the
' EBT household dialog, and on OK save the participant and expose its ID through StateWicID.
' Cancel deletes any food prescriptions stored under the buy's current state WIC ID.
Imports System.ComponentModel
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.Vendor
Imports WIC.Participant
Imports WIC.Utilities
Imports WIC.Windows.Participant
Imports WIC.FoodInstruments
Imports WIC.ServiceAgents
Imports WIC.Shared.Security
Imports DRALENIA.BPDS.DataAccess
Public Class frmComplianceBuyNewEBA
    Inherits frmDialogBase
    ''' <summary>
    ''' Copied into ComplianceBuy.ProgramCode when the form loads.
    ''' </summary>
    Const WICProgramCode As String = "0"

    Private mComplianceBuy As ComplianceBuy
    Private mParticipant As WIC.Participant.Participant
    ''' <summary>
    ''' True only after the EBT household dialog returns OK during the latest create attempt.
    ''' </summary>
    Private mEBTSetup As Boolean = False
    ''' <summary>
    ''' Either fetched on load when the buy already carries a household ID, or created and saved on
    ''' the first create click; later clicks reuse it, so no second household is saved.
    ''' </summary>
    Private mHouseHold As Household

    Private mStateWicID As String
    Private mAgencyID As String
    Private mClinicID As String
    ''' <summary>
    ''' Rebuilt on every create click, and must exist before LoadEbtFromSpirit runs, because that
    ''' method reads and fills it.
    ''' </summary>
    Private mEbtHouseholdAccount As EBTHouseholdAccount

    ''' <summary>
    ''' Lets the dialog open only when the business rule enables compliance buys; otherwise the user
    ''' sees a resource message and the call returns False.
    ''' </summary>
    Public Overrides Function CheckPreConditionsOK() As Boolean
        If LocalCache.BusinessRules.ShowComplianceBuy() = True Then
            Return True
        End If
        Dim resMgr As New ResourceManager
        MessageBox.Show(resMgr.GetString(5087D), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Return False

    End Function

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#Region " public properties "
    ''' <summary>
    ''' Holds Nothing until a create completes, when it is set to the saved participant's state WIC
    ''' ID.
    ''' </summary>
    Public ReadOnly Property StateWicID() As String
        Get
            Return mStateWicID
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Scans every cached clinic site and returns True at the first one that can issue EBT; with no
    ''' sites, or none able to, the result is False.
    ''' </summary>
    Private Function AnyEBTClinics() As Boolean
        Dim localData As New LocalCache.LocalReferenceData
        Dim serviceSites As New WIC.Utilities.ServiceSites
        Try
            localData.GetData(LocalCache.LocalReferenceData.TableEnum.ClinicSites, Mapping.ServiceSiteMapping.GetMappings, serviceSites, Nothing, False)
            For Each serviceSite As Utilities.ServiceSite In serviceSites
                If serviceSite.CanIssueEbt = True Then
                    Return True
                End If
            Next
            Return False
        Catch ex As Exception
            Throw ex
        Finally
            serviceSites = Nothing
            localData = Nothing
        End Try
    End Function
    Private Sub frmComplianceBuyNewEBA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Me.HelpProvider1.HelpNamespace = String.Concat(System.AppDomain.CurrentDomain.BaseDirectory, WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WIC, WIC.Common.HelpIntegration.MainExecutableModeEnum.Onsite))
        Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        Me.HelpProvider1.SetHelpKeyword(Me, "51100")

        Dim trans As New DRALENIA.BPDS.DataAccess.Translator
        Try
            Me.Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.WICIcon)

            ' Read from the logged-in staff member's location.
            mAgencyID = ApplicationManager.CurrentStaffMember.Location.AgencyId
            mClinicID = ApplicationManager.CurrentStaffMember.Location.ClinicId

            mComplianceBuy = New WIC.Vendor.ComplianceBuy

            With ctlParticipantInfo
                .LoadWicCategories()
            End With

            With mComplianceBuy
                ' Placeholder ID that LoadParticipant replaces; until then Cancel deletes
                ' prescriptions under this value.
                .StateWicId = "000000"
                .ProgramCode = WICProgramCode
            End With

            ' The control and the form now share one ComplianceBuy, so entries typed into the
            ' control are visible through mComplianceBuy.
            ctlParticipantInfo.ComplianceBuy = mComplianceBuy

            Me.CancelButton = btnCancel

            ' A household is looked up only when the buy already has a non-empty household ID; its
            ' XML is read into mHouseHold.
            If mComplianceBuy.HouseHoldID.Length > 0 Then
                mHouseHold = New Household
                trans.fromXML(ServiceInstance.ParticipantServices().GetHousehold(mComplianceBuy.HouseHoldID), CType(mHouseHold, DRALENIA.BPDS.BusinessObject))
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            trans = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Copies the entered name, birth date and status into the participant's member and requests a
    ''' fresh state WIC ID from vendor services on every call, so each create click gets a new ID.
    ''' </summary>
    Private Sub LoadParticipant()

        If IsNothing(mParticipant) Then
            mParticipant = New WIC.Participant.Participant
        End If
        If IsNothing(mParticipant.Member) Then
            mParticipant.Member = New WIC.Participant.Member
        End If
        Dim newStateWicId As String
        Dim postPartumInfant As WIC.Participant.PostPartumInfant
        With mParticipant.Member
            .FirstName = Me.ctlParticipantInfo.ComplianceBuy.FirstName
            .LastName = Me.ctlParticipantInfo.ComplianceBuy.LastName
            .DateOfBirth = Me.ctlParticipantInfo.ComplianceBuy.DateOfBirth
            .WicStatusCode = Me.ctlParticipantInfo.ComplianceBuy.WicStatusCode
            .GenderCode = ""
            ' Anyone who is neither an infant nor a child is recorded as female; infants and
            ' children keep an empty gender code.
            If Not Enums.WicStatusCode.Infant = .WicStatusCode _
                And Not Enums.WicStatusCode.Child = .WicStatusCode Then
                .GenderCode = "F"
                If Enums.WicStatusCode.BreastFeeding = .WicStatusCode Then
                    postPartumInfant = New WIC.Participant.PostPartumInfant
                    postPartumInfant.AmountBreastfeedingCode = "1"
                    If mParticipant.PostPartumInfants Is Nothing Then
                        mParticipant.PostPartumInfants = New WIC.Participant.PostPartumInfants
                    End If
                    ' The breastfeeding infant record is added only while the list is empty, so
                    ' repeated create clicks do not add duplicates.
                    If mParticipant.PostPartumInfants.Count = 0 Then
                        mParticipant.PostPartumInfants.Add(postPartumInfant)
                    End If
                End If
            End If
        End With

        newStateWicId = ServiceInstance.VendorServices.GetParticipantId

        ' Rebinds to the control's object, which keeps the form and control sharing the same buy
        ' that now carries the new ID.
        mComplianceBuy = Me.ctlParticipantInfo.ComplianceBuy

        mComplianceBuy.StateWicId = newStateWicId

        mParticipant.Member.StateWicId = mComplianceBuy.StateWicId
        mParticipant.StateWicId = mParticipant.Member.StateWicId
        If mComplianceBuy.HouseHoldID.Length > 0 Then
            mParticipant.Household = mHouseHold
        End If

    End Sub

    Private Sub frmComplianceBuyNewEBA_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        mComplianceBuy = Nothing
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Prescriptions are deleted only when the buy holds at least one; a null or empty list
            ' just closes with Cancel.
            If mComplianceBuy.FoodPrescriptions IsNot Nothing Then

                If mComplianceBuy.FoodPrescriptions.Count > 0 Then

                    ServiceInstance.FoodInstrumentServices.DeleteFoodPrescriptions(mComplianceBuy.StateWicId)
                End If
            End If
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    Private Sub btnCreateEBA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateEBA.Click
        Try
            ' LoadParticipant runs before Verify, so the new state WIC ID is assigned even if
            ' verification then throws; any exception is reported by HandleException and the
            ' dialog stays open.
            LoadParticipant()
            Dim trans As New DRALENIA.BPDS.DataAccess.Translator
            Me.ctlParticipantInfo.Verify()
            If IsNothing(mHouseHold) Then
                'No Household yet so we need to create one.
                mHouseHold = New Household

                Dim localMunicipalities As New Utilities.LocalMunicipalities
                Dim localData As New WIC.LocalCache.LocalReferenceData

                localData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.LocalMunicipalities, _
                    Utilities.Mapping.LocalMunicipalityMapping.GetMappings, localMunicipalities, Nothing, False)

                ' At least one local municipality must exist, because the first entry supplies the
                ' county, legal and local municipality codes.
                If localMunicipalities.Count < 1 Then
                    Throw New Exception("No local municipalities defined.")
                End If
                With mHouseHold
                    .Address = "Compliance Buy"
                    .State = "."
                    .Zip = "00000"
                    .Telephone1 = "0000000000"
                    .CountyCode = localMunicipalities.Item(0).CountyCode
                    .LegalMunicipalityCode = localMunicipalities.Item(0).LegalMunicipalityID
                    .LocalMunicipalityCode = localMunicipalities.Item(0).LocalMunicipalityID
                    .MailAddress = "Compliance Buy"
                    .MailCity = "Washington"
                    .MailState = "DC"
                    .MailZip = "20460"
                    .LearnedOfWicCode = "."
                    ' CStr(3) gives "3", which LoadEbtFromSpirit later passes as a single
                    ' character via CChar.
                    .Language1Code = CStr(3)
                    .Language1Read = True
                    .Language1Spoken = True
                    .LanguagePreferenceCode = CStr(3)
                    .CreateUserId = ""

                    .AuthRepFirstName = Me.ctlParticipantInfo.ComplianceBuy.AuthrepFirstName
                    .AuthRepMiddleInitial = Me.ctlParticipantInfo.ComplianceBuy.AuthRepMiddleInitial
                    .AuthRepLastName = Me.ctlParticipantInfo.ComplianceBuy.AuthRepLastName
                End With
                Dim XMLHouseHold As String = ""

                ' The household is sent as XML and the returned XML is read back into mHouseHold,
                ' so its HouseholdId reflects what SaveHousehold returned; LoadEbtFromSpirit and
                ' the final save both read that ID.
                trans.toXML(mHouseHold, XMLHouseHold)
                XMLHouseHold = ServiceInstance.ParticipantServices().SaveHousehold(XMLHouseHold)

                trans.fromXML(XMLHouseHold, CType(mHouseHold, DRALENIA.BPDS.BusinessObject))

            End If

            mParticipant.Household = mHouseHold

            'And the HouseHold EBT
            mEbtHouseholdAccount = New EBTHouseholdAccount(New WIC.Participant.dsEBTHouseholdAccount, Environment.MachineName)
            ' The account starts from an empty dataset tagged with this machine's name before
            ' being filled from the participant and household.
            LoadEbtFromSpirit(mParticipant, WIC.Common.Utilities.EBTHouseholdAccountActionCode.Issue)

            Dim frmEBTHouseholdDemo As New Windows.Participant.frmEBTHouseholdDemo
            With frmEBTHouseholdDemo
                .IsComplianceBuy = True
                .Participant = mParticipant
                ' If no clinic site matches the buy's ServiceSiteId, the EBT dialog gets an empty
                ' ServiceSite.
                .ServiceSite = GetServiceSiteByClinicID(Me.ctlParticipantInfo.ComplianceBuy.ServiceSiteId)
                .EBTHouseholdAccount = mEbtHouseholdAccount
            End With

            mEBTSetup = frmEBTHouseholdDemo.ShowDialog() = System.Windows.Forms.DialogResult.OK
            frmEBTHouseholdDemo.Dispose()
            ' On anything but OK the household is detached from the participant and the dialog
            ' stays open; mHouseHold is kept, so a retry skips creating another household.
            If mEBTSetup = False Then
                mParticipant.Household = Nothing

                Exit Sub
            End If
            ' The participant is saved with the new state WIC ID and the household's ID; only then
            ' is StateWicID set for the caller.
            ServiceInstance.VendorServices().SaveEBTComplianceBuyParticipant(Me.ctlParticipantInfo.ComplianceBuy.FirstName, Me.ctlParticipantInfo.ComplianceBuy.MI, _
                                                          Me.ctlParticipantInfo.ComplianceBuy.LastName, Me.ctlParticipantInfo.ComplianceBuy.WicStatusCode, _
                                                          Me.ctlParticipantInfo.ComplianceBuy.DateOfBirth, mParticipant.StateWicId, mParticipant.Household.HouseholdId)
            mStateWicID = mParticipant.StateWicId
            Me.Close()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Picks the cardholder name and passes it, with the household's mailing details, phone and
    ''' language, to the account's LoadFromSpirit. Issue checks the primary cardholder ID; any other
    ''' action checks the alternate ID and asks for the ChangeAlternate proxy name. Requires
    ''' mParticipant.Household, mHouseHold and mEbtHouseholdAccount to be set beforehand.
    ''' </summary>
    Public Sub LoadEbtFromSpirit(ByVal participant As WIC.Participant.Participant, ByVal actionCode As WIC.Common.Utilities.EBTHouseholdAccountActionCode)
        Dim firstName As String = String.Empty
        Dim lastName As String
        Dim middleInitial As String = String.Empty
        lastName = String.Empty
        Dim cardholderName() As String
        If actionCode = WIC.Common.Utilities.EBTHouseholdAccountActionCode.Issue Then
            ' InStr is 1-based and returns 0 when not found: an ID of "12_3" gives 3 and takes the
            ' proxy branch, while "123" gives 0 and uses the member's own names.
            If InStr(mParticipant.Household.EbtPrimaryCardholderID, "_") > 0 Then
                cardholderName = mEbtHouseholdAccount.GetProxyName(participant, WIC.Common.Utilities.EBTHouseholdAccountActionCode.Issue)
                ' The returned array is read at indexes 1 to 3 for first, middle and last name;
                ' index 0 is not used.
                firstName = cardholderName(1)
                middleInitial = cardholderName(2)
                lastName = cardholderName(3)
            Else
                firstName = participant.Member.FirstName
                middleInitial = participant.Member.MiddleInitial
                lastName = participant.Member.LastName
            End If
        Else
            If InStr(mParticipant.Household.EbtAlternateCardholderID, "_") > 0 Then
                cardholderName = mEbtHouseholdAccount.GetProxyName(participant, WIC.Common.Utilities.EBTHouseholdAccountActionCode.ChangeAlternate)
                firstName = cardholderName(1)
                middleInitial = cardholderName(2)
                lastName = cardholderName(3)
            Else
                firstName = participant.Member.FirstName
                middleInitial = participant.Member.MiddleInitial
                lastName = participant.Member.LastName
            End If
        End If
        ' The second address line is always passed as an empty string, and CChar keeps only the
        ' first character of the language preference code.
        mEbtHouseholdAccount.LoadFromSpirit(mHouseHold.HouseholdId, _
                                actionCode, _
                                participant.Household.Telephone1, _
                                firstName, _
                                middleInitial, _
                                lastName, _
                                participant.Household.MailAddress, _
                                "", _
                                participant.Household.MailCity, _
                                participant.Household.MailState, _
                                participant.Household.MailZip, _
                                participant.Member.DateOfBirth, _
                                participant.Member.ClinicId, _
                                CChar(participant.Household.LanguagePreferenceCode))

    End Sub

    ''' <summary>
    ''' Filters cached clinic sites on ServiceSiteId equal to the given ID and returns the first
    ''' match. With no match, or after an exception that HandleException reports, the newly
    ''' constructed empty ServiceSite is returned.
    ''' </summary>
    Private Function GetServiceSiteByClinicID(ByVal clinicId As String) As Utilities.ServiceSite
        Dim localData As New LocalCache.LocalReferenceData
        Dim serviceSites As New Utilities.ServiceSites
        Dim localFilters As New Filters
        Dim applicationManager As New ApplicationManager
        Dim serviceSite As New Utilities.ServiceSite
        Try
            localFilters.Add(New Filter("ServiceSiteId", OperatorType.Equal, clinicId), ComparerType.OrElse)
            localData.GetData(LocalCache.LocalReferenceData.TableEnum.ClinicSites, _
                                Utilities.Mapping.ServiceSiteMapping.GetMappings, _
                                serviceSites, _
                                localFilters, _
                                False)
            If serviceSites.Count > 0 Then
                serviceSite = serviceSites.Item(0)
            End If
            localData = Nothing
            serviceSites = Nothing
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
        Return serviceSite
    End Function

End Class
