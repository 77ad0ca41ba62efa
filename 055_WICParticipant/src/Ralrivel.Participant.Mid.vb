' Defines the enumerations the participant module shares, two small interfaces and a SOAP service
' contract. Many enums give several names to one value, so differently spelled members such as HWB
' and HeightsWeightsAndBloodwork compare equal; the stored integer, not the name, identifies a
' choice. Values run from 0 in declaration order unless a member is set, but HouseholdLockEnum and
' IneligibilityReasonTypeEnum start at 1. Each of the five MQWS operations takes one request
' object and returns one response object.
#Region "Application Area"

''' <summary>
''' Members run 0 through 15 in declaration order, so aaCertification is 15; inserting a member
''' mid-list renumbers every later one and changes what any stored integer means.
''' </summary>
Public Enum ApplicationArea
    aaDemographics = 0
    aaHeightWeight
    aaBloodWork
    aaInfantDietIntake
    aaWomanChildDietIntake
    aaRiskFactors
    aaFoodPrescription
    aaNutritionEducation
    aaCheckHistory
    aaImmunizations
    aaReferrals
    aaInfantChildHealthInfo
    aaWomanHealthInfo
    aaIncomeHistory
    aaAppointments
    aaCertification
End Enum

#End Region

#Region "Certification Step Type"

''' <summary>
''' The sixteen cs members take 0 through 15 implicitly, from csDemographics 0 to csIncomeContact
''' 15. Each member from BloodWork on is an alias set to one of them, so no new value follows
''' csIncomeContact.
''' </summary>
Public Enum CertificationStepTypeEnum
    csDemographics
    csHealthInformation
    csHeightWeightBlood
    csVENA
    csImmunization
    csReferralsAndOtherPrograms
    csRiskFactorsOrHighRisk
    csFoodPrescription
    csNutritionEducation
    csCPADeterminedFollowup
    csCreateSoapNotes
    csIssueChecks
    csEBTHouseholdDemo
    csHeightWeight
    csBloodWork
    csIncomeContact
    ''' <summary>
    ''' Because several names share one value, Enum.ToString or Enum.GetName on such a value may
    ''' return any of those names, so compare members by value rather than by their text.
    ''' </summary>
    BloodWork = csBloodWork
    ''' <summary>
    ''' Completed equals 5, the value of csReferralsAndOtherPrograms, so the two cannot be told
    ''' apart once stored.
    ''' </summary>
    Completed = csReferralsAndOtherPrograms
    EducationMaterialsGiven = csNutritionEducation
    HeightAndWeight = csHeightWeight
    HeightWeight = csHeightWeight
    IncomeCalculator = csIncomeContact
    NutritionEducation = csNutritionEducation
    NutritionEducationStart = csNutritionEducation
    PeerCounselorReferralsFound = csNutritionEducation
    Demographics = csDemographics
    DemographicsEnrollment = csDemographics
    HealthInformation = csHealthInformation
    HealthInfo = csHealthInformation
    HealthInformationEnrollment = csHealthInformation
    Health = csHealthInformation
    HWB = csHeightWeightBlood
    HeightsWeightsAndBloodwork = csHeightWeightBlood
    NutritionAssessment = csVENA
    NutritionAssessmentContacts = csVENA
    VENA = csVENA
    Immunizations = csImmunization
    Immunization = csImmunization
    ReferralsOtherPrograms = csReferralsAndOtherPrograms
    Referrals = csReferralsAndOtherPrograms
    Referral = csReferralsAndOtherPrograms
    ProgramServices = csReferralsAndOtherPrograms
    HighRisk = csRiskFactorsOrHighRisk
    RiskFactors = csRiskFactorsOrHighRisk
    FoodPrescription = csFoodPrescription
    NutritionEducationContact = csNutritionEducation
    CPAFollowup = csCPADeterminedFollowup
    SOAPNotes = csCreateSoapNotes
    SoapNote = csCreateSoapNotes
    Issuance = csIssueChecks
    EBTHouseholdDemographics = csEBTHouseholdDemo
    HouseholdContactInformationEnrollment = csIncomeContact
End Enum

#End Region

#Region "Household Lock"

''' <summary>
''' Numbering starts at 1, so an unassigned HouseholdLockEnum variable holds 0 and matches no
''' member. The six alias names reuse the same three values 1, 2 and 3.
''' </summary>
Public Enum HouseholdLockEnum As Integer
    NotLocked = 1
    Locked = 2
    IssuedToday = 3
    NoOneHasLock = NotLocked
    CurrentUserHasLock = Locked
    BenefitsIssued = IssuedToday
    HhUnlocked = NotLocked
    HhLocked = Locked
    ChecksIssued = IssuedToday
End Enum

#End Region

#Region "Change Household Id Types"

''' <summary>
''' The cs members are 0 to 4 in order and their aliases reuse them; DayRolled is fixed at 5, one
''' past csAddBenefitsNewHousehold.
''' </summary>
Public Enum ChangeHouseholdIdTypeEnum
    csDetermineNewHousehold
    csRemoveBenefits
    csRemoveCards
    csReviewNewHH
    csAddBenefitsNewHousehold
    AddBenefitsToNewHousehold = csAddBenefitsNewHousehold
    DetermineNewHousehold = csDetermineNewHousehold
    RemoveBenefits = csRemoveBenefits
    RemoveCards = csRemoveCards
    ReviewNewHouseholdDemographics = csReviewNewHH
    DayRolled = 5   ' no step of its own: SetStatus changes nothing for it
End Enum

#End Region

#Region "Termination Reason Codes"

Public Enum TerminationReasonTypeEnum
    irtCategoricallyIneligible
    irtParticipantRequestedTermination
    irtFraudOrAbuse
    irtMovedOutOfArea
    irtParticipantDied
    irtPlacedOnWaitingList
    irtNonParticipation
    irtDelayedBloodWork
    irtOverIncome
    irtTransferredClinic
End Enum
#End Region

#Region "Inelibility Reason Codes"

''' <summary>
''' Numbering starts at 1, so irtCertAttemptNotCompletedInTime is 5. Same-named members differ from
''' TerminationReasonTypeEnum: irtCategoricallyIneligible is 1 here and 0 there, and irtOverIncome
''' is 3 here and 8 there. An integer code must therefore be matched by name, not cast, between the
''' two.
''' </summary>
Public Enum IneligibilityReasonTypeEnum
    irtCategoricallyIneligible = 1
    irtNonResident
    irtOverIncome
    irtNoRiskFactors
    irtCertAttemptNotCompletedInTime
End Enum
#End Region

#Region "Central Admin Report Types"

''' <summary>
''' The ca members run 0 to 7; the aliases reuse only caHowHeard 0, caWicReferrals 1 and
''' caIneligibility 2.
''' </summary>
Public Enum CentralAdminReportTypeEnum
    caHowHeard
    caWicReferrals
    caIneligibility
    caSplFormulaPrescription
    caParticipantInsurTypes
    caParticipationVsEnrollment
    caBreastfeedingInitiation
    caBreastfeedingSummary
    HowClientsHeardAboutWICReport = caHowHeard
    HowHeard = caHowHeard
    ctHowClientHeardAboutWic = caHowHeard
    IneligibilitySummary = caIneligibility
    IneligibilitySummaryReport = caIneligibility
    ctIneligibilities = caIneligibility
    ReferralByOutsideAgencyReport = caWicReferrals
    ctWicReferral = caWicReferrals
End Enum

#End Region

#Region " Clinic Report Type "

''' <summary>
''' The cs members take 0 to 8, with csParticipantByProirityCategory at 8, and every alias reuses
''' one of them, so the explicitly numbered 9 and 10 collide with nothing.
''' </summary>
Public Enum ClinicReportTypeEnum
    csBreastfeedingCounselorContact
    csBreastfeedingPeerCounselorContacts
    csParticipationVsEnrollmentReport
    csParticipantHighRiskReport
    csBreastfeedingSummaryReport
    csPeerCounselorPrenatalReferralReport
    csAverageParticipantsPerFoodInstrumentType
    csAgencyVoucherAuditReport
    csParticipantByProirityCategory
    AgencyVoucherAuditReport = csAgencyVoucherAuditReport
    VoucherAudit = csAgencyVoucherAuditReport
    AverageParticipantsPerFormulaType = csAverageParticipantsPerFoodInstrumentType
    BreastFeedingCounselorContactSummary = csBreastfeedingCounselorContact
    BreastFeedingPeerCounselorContacts = csBreastfeedingPeerCounselorContacts
    BreastfeedingSummary = csBreastfeedingSummaryReport
    ClinicBFSummaryReport = csBreastfeedingSummaryReport
    ParticipantHighRisk = csParticipantHighRiskReport
    ParticipantHighRiskReport = csParticipantHighRiskReport
    ParticipationByCategoryPriorityEthnicityReport = csParticipantByProirityCategory
    ParticipationByEthnicityGroupPriorityCategory = csParticipantByProirityCategory
    PeerCounselorPrenatalReferral = csPeerCounselorPrenatalReferralReport
    PrenatalPeerCounselorReferral = csPeerCounselorPrenatalReferralReport
    ParticipantEligibilityVerificationStatusReport = 9   ' no caller sets it; a report of its own
    NumberOfAttendedRemainingRowsPerMonth = 10   ' no caller sets it; a report of its own
End Enum

#End Region

#Region "Soap Note Type"

Public Enum NoteType
    ntSoap
    ntGeneral
    ntBreastfeeding
End Enum

#End Region

#Region "Interfaces"

''' <summary>
''' Copy returns Object, so callers cast the result to the concrete type; the contract does not say
''' whether the copy is deep or shallow.
''' </summary>
Public Interface ICopyable
    Function Copy() As Object
End Interface

Public Interface IInterviewAgencyPackage
    Property Package() As InterviewAgencyPackage
End Interface

#End Region

Namespace MQWS
''' <summary>
''' ConfigurationName is the contract name a client endpoint in the application configuration must
''' give to bind to this interface, and Namespace sets the XML namespace of the SOAP messages.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
 System.ServiceModel.ServiceContractAttribute(Namespace:="http://participantservice.example/ParticipantWS/", ConfigurationName:="MQWS.IXRETROWebServiceSoap")>  _
Public Interface IXRETROWebServiceSoap
	
	''' <summary>
	''' The Action string names the operation in the SOAP message and must match the service's own.
	''' </summary>
	<System.ServiceModel.OperationContractAttribute(Action:="http://participantservice.example/ParticipantWS/DoDCNSearchOnDSS", ReplyAction:="*")>  _
	Function DoDCNSearchOnDSS(ByVal request As DoDCNSearchOnDSSRequest) As DoDCNSearchOnDSSResponse
	
	<System.ServiceModel.OperationContractAttribute(Action:="http://participantservice.example/ParticipantWS/DoSSNSearchOnDSS", ReplyAction:="*")>  _
	Function DoSSNSearchOnDSS(ByVal request As DoSSNSearchOnDSSRequest) As DoSSNSearchOnDSSResponse
	
	<System.ServiceModel.OperationContractAttribute(Action:="http://participantservice.example/ParticipantWS/DoNameSearchOnDSS", ReplyAction:="*")>  _
	Function DoNameSearchOnDSS(ByVal request As DoNameSearchOnDSSRequest) As DoNameSearchOnDSSResponse
	
	<System.ServiceModel.OperationContractAttribute(Action:="http://participantservice.example/ParticipantWS/RegisterOnDSS", ReplyAction:="*")>  _
	Function RegisterOnDSS(ByVal request As RegisterOnDSSRequest) As RegisterOnDSSResponse
	
	<System.ServiceModel.OperationContractAttribute(Action:="http://participantservice.example/ParticipantWS/UpdateDSS", ReplyAction:="*")>  _
	Function UpdateDSS(ByVal request As UpdateDSSRequest) As UpdateDSSResponse
End Interface

End Namespace
