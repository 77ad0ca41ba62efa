''' <summary>
''' Carries one participant's certification-due record for the due-detail list: identity, mailing
''' address, agency and clinic details, current certification end date, pending termination and
''' letter settings. The properties are plain get/set pairs over private fields, but several public
''' names differ from their fields. The Agency address, city, state, zip and telephone properties
''' use clinic fields, Address/City/State/Zip use mail fields, and StateWicId uses the participant
''' ID field. InitObject gives all 25 fields a starting value, and CertificationDueDate is the only
''' setter that changes what it is given.
''' </summary>
Public Class CertificationDueDetailListItem
	Inherits DRALENIA.BPDS.BusinessObject

#Region " Fields "

       Private mHouseholdID As String
       Private mParticipantID As String
       Private mPhoneNumber As String
	''' <summary>
	''' The date fields start at Date.MinValue or Nothing, which are the same value for a Date. An
	''' unset date therefore cannot be told apart from one set to 1/1/0001.
	''' </summary>
	Private mCurrentCertEndDate As Date
       Private mAgencyID As String
       Private mAgencyName As String
       Private mClinicID As String
       Private mClinicName As String
       Private mMailAddress As String
       Private mMailCity As String
       Private mMailState As String
       Private mMailZipCode As String
       Private mCertificationDueDate As Date
       Private mFirstName As String
	Private mLastname As String
       Private mMiddleName As String
       Private mClinicAddress As String
       Private mClinicCity As String
       Private mClinicState As String
       Private mClinicZip As String
	''' <summary>
	''' mClinicPhoneNumber backs the AgencyTelephone property; no property is named after it.
	''' </summary>
	Private mClinicPhoneNumber As String
	Private mTerminationDate as date
	Private mTerminationReason as string
	Private mLetterDate as Date
	Private mWantsSpanishLetters as Boolean

#End Region

#Region " Properties "

	''' <summary>
	''' AgencyTelephone reads and writes mClinicPhoneNumber, so renaming or splitting either side
	''' changes what callers of the other see.
	''' </summary>
	Public Property AgencyTelephone() As String
		Get
			Return mClinicPhoneNumber
		End Get
		Set(ByVal Value As String)
			mClinicPhoneNumber = Value
		End Set
	End Property

	Public Property WantsSpanishLetters() As Boolean
		Get
			Return mWantsSpanishLetters
		End Get
		Set(ByVal Value As Boolean)
			mWantsSpanishLetters = Value
		End Set
	End Property

	Public Property LetterDate() As Date
		Get
			Return mLetterDate
		End Get
		Set(ByVal Value As Date)
			mLetterDate = Value
		End Set
	End Property

	''' <summary>
	''' PendingTerminationReason and PendingTerminationDate are the only way in to
	''' mTerminationReason and mTerminationDate; the reason starts empty and the date starts at
	''' Date.MinValue.
	''' </summary>
	Public Property PendingTerminationReason() As string
		Get
			Return mTerminationReason
		End Get
		Set(ByVal Value As string)
			mTerminationReason = Value
		End Set
	End Property

	''' <summary>
	''' The four Agency address properties map onto the mClinic fields, while ClinicID and
	''' ClinicName have their own fields.
	''' </summary>
	Public Property AgencyAddress() As String
		Get
			Return mClinicAddress
		End Get
		Set(ByVal Value As String)
			mClinicAddress = Value
		End Set
	End Property

	Public Property AgencyCity() As String
		Get
			Return mClinicCity
		End Get
		Set(ByVal Value As String)
			mClinicCity = Value
		End Set
	End Property

	Public Property AgencyState() As String
		Get
			Return mClinicState
		End Get
		Set(ByVal Value As String)
			mClinicState = Value
		End Set
	End Property

	Public Property AgencyZip() As String
		Get
			Return mClinicZip
		End Get
		Set(ByVal Value As String)
			mClinicZip = Value
		End Set
	End Property

	Public Property PendingTerminationDate() As date
		Get
			Return mTerminationDate
		End Get
		Set(ByVal Value As date)
			mTerminationDate = Value
		End Set
	End Property

	''' <summary>
	''' Address, City, State and Zip are the mailing address and are backed by the mMail fields.
	''' </summary>
	Public Property Address() As String
		Get
			Return mMailAddress
		End Get
		Set(ByVal Value As String)
			mMailAddress = Value
		End Set
	End Property

	Public Property City() As String
		Get
			Return mMailCity
		End Get
		Set(ByVal Value As String)
			mMailCity = Value
		End Set
	End Property

	Public Property State() As String
		Get
			Return mMailState
		End Get
		Set(ByVal Value As String)
			mMailState = Value
		End Set
	End Property

	Public Property Zip() As String
		Get
			Return mMailZipCode
		End Get
		Set(ByVal Value As String)
			mMailZipCode = Value
		End Set
	End Property

	Public Property HouseholdID() As String
		Get
			Return mHouseholdID
		End Get
		Set(ByVal Value As String)
			mHouseholdID = Value
		End Set
	End Property

	''' <summary>
	''' StateWicId is the public name for mParticipantID; this type has no ParticipantID property.
	''' </summary>
	Public Property StateWicId() As String
		Get
			Return mParticipantID
		End Get
		Set(ByVal Value As String)
			mParticipantID = Value
		End Set
	End Property

       Public Property PhoneNumber() As String
           Get
               Return mPhoneNumber
           End Get
           Set(ByVal Value As String)
               mPhoneNumber = Value
           End Set
       End Property

	Public Property CurrentCertEndDate() As Date
		Get
			Return mCurrentCertEndDate
		End Get
		Set(ByVal Value As Date)
			mCurrentCertEndDate = Value
		End Set
	End Property

	Public Property AgencyID() As String
           Get
               Return mAgencyID
           End Get
           Set(ByVal Value As String)
               mAgencyID = Value
           End Set
       End Property

       Public Property AgencyName() As String
           Get
               Return mAgencyName
           End Get
           Set(ByVal Value As String)
               mAgencyName = Value
           End Set
       End Property

       Public Property ClinicID() As String
           Get
               Return mClinicID
           End Get
           Set(ByVal Value As String)
               mClinicID = Value
           End Set
       End Property

       Public Property ClinicName() As String
           Get
               Return mClinicName
           End Get
           Set(ByVal Value As String)
               mClinicName = Value
           End Set
       End Property

       ''' <summary>
       ''' Only the date part of the value is kept, which drops the time of day. A
       ''' value at 2:30 PM is stored as midnight of the same day.
       ''' </summary>
       Public Property CertificationDueDate() As Date
           Get
               Return mCertificationDueDate
           End Get
           Set(ByVal Value As Date)
               mCertificationDueDate = Value.Date
           End Set
       End Property
       Public Property FirstName() As String
           Get
               Return mFirstName
           End Get
           Set(ByVal Value As String)
               mFirstName = Value
           End Set
       End Property
       Public Property LastName() As String
		Get
			Return mLastname
		End Get
		Set(ByVal Value As String)
			mLastname = Value
		End Set
	End Property

       Public Property MiddleName() As String
           Get
               Return mMiddleName
           End Get
           Set(ByVal Value As String)
               mMiddleName = Value
           End Set
       End Property
#End Region

#Region " Constructors "

	Public Sub New()
		MyBase.New()
	End Sub

#End Region

#Region " Public Overridable Methods "

       ''' <summary>
       ''' Strings start as String.Empty and WantsSpanishLetters as False. CurrentCertEndDate and
       ''' PendingTerminationDate start at Date.MinValue, and CertificationDueDate starts at
       ''' Nothing, which for a Date is also 1/1/0001 at midnight.
       ''' </summary>
       Protected Overrides Sub InitObject()
           mAgencyID = String.Empty
           mClinicID = String.Empty
           mAgencyName = String.Empty
           mClinicName = String.Empty
           mHouseholdID = String.Empty
           mParticipantID = String.Empty
           mPhoneNumber = String.Empty
		mCurrentCertEndDate = Date.MinValue
           mMailAddress = String.Empty
           mMailCity = String.Empty
           mMailState = String.Empty
           mMailZipCode = String.Empty
           ' This assigns the field directly and bypasses the property's truncation, but Nothing
           ' already has no time part.
           mCertificationDueDate = Nothing
           mFirstName = String.Empty
		mLastname = String.Empty
           mMiddleName = String.Empty
		mTerminationDate = date.MinValue
           mClinicAddress = String.Empty
           mClinicCity = String.Empty
           mClinicState = String.Empty
		mClinicZip = String.Empty
		mTerminationReason = String.Empty
		' Today already carries a midnight time. Formatting it as a short date string and parsing
		' it back with CDate, both in the current culture, gives the same date, so LetterDate
		' defaults to today at 00:00.
		mLetterDate = CDate(Today.ToShortDateString())
		
		mWantsSpanishLetters = false
		mClinicPhoneNumber = String.Empty
       End Sub

#End Region

#Region " Base Verification Function "

       ''' <summary>
       ''' Verify adds no rules, so any combination of values passes.
       ''' </summary>
       Public Overrides Sub Verify()

       End Sub

#End Region

End Class
