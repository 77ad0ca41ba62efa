' Holds one health facility's identity, address and audit values in plain backing fields behind
' read-write properties. InitObject, an override for the base business object, attaches the
' HealthFacilityMapping field mappings, loads FieldValues from them and then resets the fields.
' Verify is an empty override, so this class enforces no rules of its own.
Namespace WIC.Common

''' <summary>
''' A health facility (birthing hospital), kept in HEALTHFACILITY through HealthFacilityMapping; chosen on a
''' postpartum woman's or a child's health information by HealthFacilityId and shown by Name.
''' </summary>
<Serializable()>
Public Class HealthFacility
	Inherits DRALENIA.BPDS.BusinessObject

	Private mHealthFacilityId As Integer
	Private mName As String
	Private mAddress As String
	Private mCity As String
	Private mStateCode As String
	Private mZipCode As String
	Private mCreateUserId As String
	Private mCreateDate As Date
	Private mModifyUserId As String
	Private mModifyDate As Date

	''' <summary>
	''' The class itself only writes this in InitObject, where it becomes 0; any other value comes
	''' from the caller.
	''' </summary>
	Public Property HealthFacilityId() As Integer
		Get
			Return mHealthFacilityId
		End Get
		Set(ByVal value As Integer)
			mHealthFacilityId = value
		End Set
	End Property

	Public Property Name() As String
		Get
			Return mName
		End Get
		Set(ByVal value As String)
			mName = value
		End Set
	End Property

	Public Property Address() As String
		Get
			Return mAddress
		End Get
		Set(ByVal value As String)
			mAddress = value
		End Set
	End Property

	Public Property City() As String
		Get
			Return mCity
		End Get
		Set(ByVal value As String)
			mCity = value
		End Set
	End Property

	Public Property StateCode() As String
		Get
			Return mStateCode
		End Get
		Set(ByVal value As String)
			mStateCode = value
		End Set
	End Property

	Public Property ZipCode() As String
		Get
			Return mZipCode
		End Get
		Set(ByVal value As String)
			mZipCode = value
		End Set
	End Property

	Public Property CreateUserId() As String
		Get
			Return mCreateUserId
		End Get
		Set(ByVal value As String)
			mCreateUserId = value
		End Set
	End Property

	Public Property CreateDate() As Date
		Get
			Return mCreateDate
		End Get
		Set(ByVal value As Date)
			mCreateDate = value
		End Set
	End Property

	Public Property ModifyUserId() As String
		Get
			Return mModifyUserId
		End Get
		Set(ByVal value As String)
			mModifyUserId = value
		End Set
	End Property

	Public Property ModifyDate() As Date
		Get
			Return mModifyDate
		End Get
		Set(ByVal value As Date)
			mModifyDate = value
		End Set
	End Property

	Public Sub New()
		MyBase.New()
	End Sub

	Protected Overrides Sub InitObject()
		' FieldMappings is assigned first because FieldValues.Load takes it as its argument.
		FieldMappings = Mapping.HealthFacilityMapping.GetMappings
		FieldValues.Load(FieldMappings)

		' Strings are reset to empty rather than Nothing, so the getters return "" on a new
		' object. CreateDate and ModifyDate are not reset here and keep whatever value they
		' already hold.
		mHealthFacilityId = 0
		mName = ""
		mAddress = ""
		mCity = ""
		mStateCode = ""
		mZipCode = ""
		mCreateUserId = ""
		mModifyUserId = ""
	End Sub

	''' <summary>
	''' With no checks here, an empty Name or a zero HealthFacilityId is not rejected by this class.
	''' </summary>
	Public Overrides Sub Verify()

	End Sub

End Class

End Namespace
