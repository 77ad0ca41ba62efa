''' <summary>
''' A participant's MEMBER row as the food instrument manager reads it: loaded by StateWicId for the
''' name printed on reissued sets and for the certification that picks the default food package.
''' One property for each field of MemberMapping, which fills it.
''' </summary>
Friend Class Member
    Inherits BusinessObject

    ''' <summary>
    ''' Every property here is auto-implemented. Until something assigns it, each holds its type's
    ''' default: Nothing for String, 0 for Int32, False for Boolean and Date.MinValue for Date.
    ''' </summary>
    Public Property StateWicId() As String
    ''' <summary>
    ''' This id is an Int32, unlike the String ids around it, so an unset value reads as 0 rather
    ''' than Nothing.
    ''' </summary>
    Public Property MedicalHomeId() As Int32
    Public Property HouseholdId() As String
    Public Property AgencyId() As String
    Public Property ClinicId() As String
    ''' <summary>
    ''' An unset Date equals Date.MinValue, which is what comparing with Nothing tests. That
    ''' comparison is how an empty date can be told from a set one.
    ''' </summary>
    Public Property ApplicationDate() As Date
    Public Property LastName() As String
    Public Property FirstName() As String
    Public Property MiddleInitial() As String
    Public Property DateOfBirth() As Date
    Public Property GenderCode() As String
    Public Property RaceEthnicityCode() As String
    Public Property MotherFirstName() As String
    Public Property MotherMiddleInitial() As String
    Public Property MotherLastName() As String
    Public Property ResidencyProofCode() As String
    Public Property IdentificationProofCode() As String
    Public Property DisabilityCode() As String
    Public Property Hardship1Code() As String
    Public Property Hardship2Code() As String
    Public Property Hardship3Code() As String
    Public Property Hardship4Code() As String
    Public Property Hardship5Code() As String
    Public Property Hardship6Code() As String
    Public Property InsuranceTypeCode() As String
    Public Property MedicalHomeTypeCode() As String
    Public Property IssuanceFrequencyCode() As String
    Public Property FollowupFrequencyCode() As String
    Public Property FollowupMethodCode() As String
    Public Property FollowupTypeCode() As String
    Public Property FollowupTopicCode() As Int32
    ''' <summary>
    ''' A Boolean flag reads False until it is set, so an unset flag and a stored false look the
    ''' same on the object.
    ''' </summary>
    Public Property IsHighRisk() As Boolean
    Public Property IsTerminated() As Boolean
    Public Property TerminatedDate() As Date
    Public Property WicStatusCode() As String
    Public Property OnMedicaid() As Boolean
    Public Property SocialSecurityNumber() As String
    Public Property CategoricalIneligibilityDate() As Date
    Public Property OnPremisesDate() As Date
    Public Property WaitListBeginDate() As Date
    Public Property WaitListEndDate() As Date
    Public Property WaitListNoticeIsQueued() As Boolean
    Public Property ReinstateNoticeQueued() As Boolean
    Public Property TransferIsPending() As Boolean
    Public Property HasVocDocument() As Boolean
    Public Property HasValidCertification() As Boolean
    Public Property CertStartDate() As Date
    Public Property CertDueDate() As Date
    Public Property NonParticipationNoticePrinted() As Boolean
    Public Property IsStateFmEligible() As Boolean
    Public Property IneligibilityNoticeQueuedDate() As Date
    Public Property CreateUserId() As String
    Public Property CreateDate() As Date
    Public Property ModifyUserId() As String
    Public Property ModifyDate() As Date
    Public Property UpdateRecordCode() As String
    Public Property LastDateToUseOnFmChecks() As Date
    Public Property LastDateToUseOnWicChecks() As Date
    Public Property IneligibilityNoticeIsQueued() As Boolean
    Public Property PrintedVoterForm() As Boolean
    ''' <summary>
    ''' Both certification ids are Int32, so when they are unset they read as 0 and not as an empty
    ''' value.
    ''' </summary>
    Public Property CertificationId() As Int32
    Public Property PendingCertificationId() As Int32
    Public Property FixedLocationId() As Int32
    Public Property TribeCode() As String
    Public Property UserProfileId() As String
    Public Property PreScreeningComments() As String

    ''' <summary>
    ''' FieldMappings must be assigned first, because FieldValues.Load takes it as its argument. If
    ''' the two lines were swapped, Load would use whatever FieldMappings held before.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = Mapping.MemberMapping.GetMappings
        FieldValues.Load(FieldMappings)
    End Sub

    ''' <summary>
    ''' The override is empty, so Member adds no checks of its own and any combination of property
    ''' values passes Verify.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

End Class
