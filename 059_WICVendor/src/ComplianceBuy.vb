' Holds the data for one compliance test purchase as private fields behind plain get/set
' properties, on top of the base business object. Construction calls InitObject, which first hands
' the mappings from ComplianceBuyMapping to FieldValues and then blanks the fields: empty strings,
' zero for numbers and DateTime.MinValue for dates. The properties store and return values without
' checks, and Verify accepts any state, so callers are responsible for consistency. The
' prescription collection is attached only by a caller, through the FoodPrescriptions property.
Imports WIC.FoodInstruments

''' <summary>
''' One undercover test purchase. It holds the store, the participant's identity, the authorized
''' representative, the benefit dates and the food prescriptions used. The participant fields
''' match ComplianceBuyParticipant's by name and type.
''' </summary>
Public Class ComplianceBuy
	Inherits DRALENIA.BPDS.BusinessObject

#Region "Member Variables"

	''' <summary>
	''' Zero is the blank value that InitObject sets, and nothing in this class assigns a real id,
	''' so a caller has to supply one.
	''' </summary>
	Private mComplianceBuyId As Integer
	Private mVendorId As String
	Private mProgramCode As String
	Private mStateWicId As String
	Private mFirstName As String
	Private mLastName As String
	''' <summary>
	''' Dates use DateTime.MinValue rather than Nothing as their blank value because DateTime is a
	''' value type, so code testing for an unset date must compare against MinValue.
	''' </summary>
	Private mFirstDateToUse As DateTime
	Private mLastDateToUse As DateTime
	Private mDateOfBirth As DateTime
	Private mAuthRepLastName As String
	Private mAuthrepFirstName As String
	Private mAuthRepMiddleInitial As String
	Private mWicStatusCode As String
	Private mAgencyId As String
	Private mServiceSiteId As String
	Private mActionDate As DateTime
	Private mUpdateRecordCode As String
	''' <summary>
	''' The four audit fields are only storage here, and no code in this class stamps a user or a
	''' time on create or modify, so whatever saves the buy has to set them.
	''' </summary>
	Private mCreateUserId As String
	Private mCreateDate As DateTime
	Private mModifyUserId As String
	Private mModifyDate As DateTime
	''' <summary>
	''' Not assigned in InitObject, so it stays Nothing until a caller sets it. Check before
	''' enumerating.
	''' </summary>
	Private mFoodPrescriptions As FoodPrescriptions
       Private mHouseHoldID As String
       ''' <summary>
       ''' The field is held as Long, while the InvestigatorID property takes and returns Integer,
       ''' so each write widens an Integer and each read converts the Long back to Integer.
       ''' </summary>
       Private mInvestigatorID As Long
       Private mFoodPackageID As Integer
       Private mIssuanceFrequency As String
	''' <summary>
	''' A public field with no property around it and no line in InitObject, so it starts as
	''' Nothing, unlike the other string fields, which start empty.
	''' </summary>
	Public MI As String

#End Region

#Region "Public Properties"

	Public Property ComplianceBuyId() As Integer
		Get
			Return mComplianceBuyId
		End Get
		Set(ByVal Value As Integer)
			mComplianceBuyId = Value
		End Set
	End Property

	''' <summary>
	''' This setter, like every other string setter here, stores whatever it is given, including
	''' Nothing, so a caller can undo the empty-string start that InitObject gives.
	''' </summary>
	Public Property VendorId() As String
		Get
			Return mVendorId
		End Get
		Set(ByVal Value As String)
			mVendorId = Value
		End Set
	End Property

	Public Property ProgramCode() As String
		Get
			Return mProgramCode
		End Get
		Set(ByVal Value As String)
			mProgramCode = Value
		End Set
	End Property

	Public Property StateWicId() As String
		Get
			Return mStateWicId
		End Get
		Set(ByVal Value As String)
			mStateWicId = Value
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
			Return mLastName
		End Get
		Set(ByVal Value As String)
			mLastName = Value
		End Set
	End Property

	Public Property FirstDateToUse() As DateTime
		Get
			Return mFirstDateToUse
		End Get
		Set(ByVal Value As DateTime)
			mFirstDateToUse = Value
		End Set
	End Property

	Public Property LastDateToUse() As DateTime
		Get
			Return mLastDateToUse
		End Get
		Set(ByVal Value As DateTime)
			mLastDateToUse = Value
		End Set
	End Property

	Public Property DateOfBirth() As DateTime
		Get
			Return mDateOfBirth
		End Get
		Set(ByVal Value As DateTime)
			mDateOfBirth = Value
		End Set
	End Property

	Public Property AuthRepLastName() As String
		Get
			Return mAuthRepLastName
		End Get
		Set(ByVal Value As String)
			mAuthRepLastName = Value
		End Set
	End Property

	Public Property AuthrepFirstName() As String
		Get
			Return mAuthrepFirstName
		End Get
		Set(ByVal Value As String)
			mAuthrepFirstName = Value
		End Set
	End Property

	Public Property AuthRepMiddleInitial() As String
		Get
			Return mAuthRepMiddleInitial
		End Get
		Set(ByVal Value As String)
			mAuthRepMiddleInitial = Value
		End Set
	End Property

	Public Property WicStatusCode() As String
		Get
			Return mWicStatusCode
		End Get
		Set(ByVal Value As String)
			mWicStatusCode = Value
		End Set
	End Property

	Public Property AgencyId() As String
		Get
			Return mAgencyId
		End Get
		Set(ByVal Value As String)
			mAgencyId = Value
		End Set
	End Property

	Public Property ServiceSiteId() As String
		Get
			Return mServiceSiteId
		End Get
		Set(ByVal Value As String)
			mServiceSiteId = Value
		End Set
	End Property

	Public Property ActionDate() As DateTime
		Get
			Return mActionDate
		End Get
		Set(ByVal Value As DateTime)
			mActionDate = Value
		End Set
	End Property

	Public Property UpdateRecordCode() As String
		Get
			Return mUpdateRecordCode
		End Get
		Set(ByVal Value As String)
			mUpdateRecordCode = Value
		End Set
	End Property

	Public Property CreateUserId() As String
		Get
			Return mCreateUserId
		End Get
		Set(ByVal Value As String)
			mCreateUserId = Value
		End Set
	End Property

	Public Property CreateDate() As DateTime
		Get
			Return mCreateDate
		End Get
		Set(ByVal Value As DateTime)
			mCreateDate = Value
		End Set
	End Property

	Public Property ModifyUserId() As String
		Get
			Return mModifyUserId
		End Get
		Set(ByVal Value As String)
			mModifyUserId = Value
		End Set
	End Property

	Public Property ModifyDate() As DateTime
		Get
			Return mModifyDate
		End Get
		Set(ByVal Value As DateTime)
			mModifyDate = Value
		End Set
	End Property

	''' <summary>
	''' The setter accepts Nothing and replaces any earlier collection reference as a whole rather
	''' than merging the two.
	''' </summary>
	Public Property FoodPrescriptions() As FoodPrescriptions
		Get
			Return mFoodPrescriptions
		End Get
		Set(ByVal Value As FoodPrescriptions)
			mFoodPrescriptions = Value
		End Set
       End Property

       Public Property HouseHoldID() As String
           Get
               Return mHouseHoldID
           End Get
           Set(ByVal value As String)
               mHouseHoldID = value
           End Set
       End Property

       Public Property InvestigatorID() As Integer
           Get
               Return mInvestigatorID
           End Get
           Set(ByVal value As Integer)
               mInvestigatorID = value
           End Set
       End Property

       Public Property FoodPackageID() As Integer
           Get
               Return mFoodPackageID
           End Get
           Set(ByVal value As Integer)
               mFoodPackageID = value
           End Set
       End Property

       Public Property IssuanceFrequency() As String
           Get
               Return mIssuanceFrequency
           End Get
           Set(ByVal value As String)
               mIssuanceFrequency = value
           End Set
       End Property

#End Region

#Region "Constructors"

	Sub New()
		' Runs the overriding InitObject, so a new buy has its mappings loaded and its blank
		' values set before any property is read or written.
		Call InitObject()
	End Sub

#End Region

#Region "Overrides Subs"

	''' <summary>
	''' Mappings are assigned before FieldValues.Load because Load is handed
	''' MyBase.FieldMappings. Every field except mFoodPrescriptions gets a blank value below.
	''' </summary>
	Protected Overrides Sub InitObject()
		MyBase.FieldMappings = Mapping.ComplianceBuyMapping.GetMappings()
		FieldValues.Load(MyBase.FieldMappings)

		mComplianceBuyId = 0
		mVendorId = ""
		mProgramCode = ""
		mStateWicId = ""
		mFirstName = ""
		mLastName = ""
		' Both usage dates start at DateTime.MinValue. Nothing here keeps FirstDateToUse on or
		' before LastDateToUse.
		mFirstDateToUse = DateTime.MinValue
		mLastDateToUse = DateTime.MinValue
		mDateOfBirth = DateTime.MinValue
		mAuthRepLastName = ""
		mAuthrepFirstName = ""
		mAuthRepMiddleInitial = ""
		mWicStatusCode = ""
		mAgencyId = ""
		mServiceSiteId = ""
		mActionDate = DateTime.MinValue
		mUpdateRecordCode = ""
		mCreateUserId = ""
		mCreateDate = DateTime.MinValue
		mModifyUserId = ""
           mModifyDate = DateTime.MinValue
           mHouseHoldID = ""
           ' Zero for InvestigatorID and FoodPackageID is the blank starting value, the same as
           ' for ComplianceBuyId.
           mInvestigatorID = 0
           mFoodPackageID = 0
           mIssuanceFrequency = ""
	End Sub

	''' <summary>
	''' Verify is empty, so a buy with no store, no participant or no dates passes.
	''' </summary>
	Public Overrides Sub Verify()

	End Sub

#End Region

End Class
