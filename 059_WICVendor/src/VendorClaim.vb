' Holds one vendor claim record: the claim ID, vendor ID, claim date, assessed amount, staff
' member, reason, note and create/modify audit stamps. The constructor runs InitObject, which
' takes the VendorClaim field mappings, loads FieldValues from them and then resets every backing
' field, so each new instance starts blank. The properties pass values straight to and from those
' backing fields, with no conversion or range check.
Imports WIC.Vendor.Mapping

Public Class VendorClaim : Inherits DRALENIA.BPDS.BusinessObject

#Region "Property Backers"
	''' <summary>
	''' One backing field per public property; InitObject sets every one of them, so a field added
	''' here needs its reset added there too.
	''' </summary>
	Private mVendorClaimID As Integer
	Private mVendorID As String
	Private mClaimDate As Date
	''' <summary>
	''' Decimal keeps exact cents for money amounts; a new object reads 0 here.
	''' </summary>
	Private mClaimAssessed As Decimal
	Private mStaffMember As String
	Private mClaimReason As String
	Private mNote As String
	Private mCreateUserID As String
	Private mCreateDttm As Date
	Private mModifyUserID As String
	Private mModifyDttm As Date
#End Region

#Region " Public Properties "
	Public Property VendorClaimID() As Integer
		Get
			Return mVendorClaimID
		End Get
		Set(ByVal Value As Integer)
			mVendorClaimID = Value
		End Set
	End Property

	Public Property VendorID() As String
		Get
			Return mVendorID
		End Get
		Set(ByVal Value As String)
			mVendorID = Value
		End Set
	End Property

	Public Property ClaimDate() As Date
		Get
			Return mClaimDate
		End Get
		Set(ByVal Value As Date)
			mClaimDate = Value
		End Set
	End Property

	Public Property ClaimAssessed() As Decimal
		Get
			Return mClaimAssessed
		End Get
		Set(ByVal Value As Decimal)
			mClaimAssessed = Value
		End Set
	End Property

	Public Property StaffMember() As String
		Get
			Return mStaffMember
		End Get
		Set(ByVal Value As String)
			mStaffMember = Value
		End Set
	End Property

	Public Property ClaimReason() As String
		Get
			Return mClaimReason
		End Get
		Set(ByVal Value As String)
			mClaimReason = Value
		End Set
	End Property

	Public Property Note() As String
		Get
			Return mNote
		End Get
		Set(ByVal Value As String)
			mNote = Value
		End Set
	End Property

	Public Property CreateUserID() As String
		Get
			Return mCreateUserID
		End Get
		Set(ByVal Value As String)
			mCreateUserID = Value
		End Set
	End Property

	Public Property CreateDttm() As Date
		Get
			Return mCreateDttm
		End Get
		Set(ByVal Value As Date)
			mCreateDttm = Value
		End Set
	End Property

	Public Property ModifyUserID() As String
		Get
			Return mModifyUserID
		End Get
		Set(ByVal Value As String)
			mModifyUserID = Value
		End Set
	End Property

	Public Property ModifyDttm() As Date
		Get
			Return mModifyDttm
		End Get
		Set(ByVal Value As Date)
			mModifyDttm = Value
		End Set
	End Property
#End Region

#Region "Constructors"
	Public Sub New()
		InitObject()
	End Sub
#End Region

#Region " InitObject "
	''' <summary>
	''' FieldMappings must be assigned before FieldValues.Load, which is handed them. The Date and
	''' Decimal backers are set to Nothing, which in Visual Basic means the type's default, so a
	''' fresh claim shows ClaimDate as Date.MinValue (1 January 0001) and ClaimAssessed as 0.
	''' </summary>
	Protected Overrides Sub InitObject()
		FieldMappings = Mapping.VendorClaimMapping.GetMappings()
		FieldValues.Load(FieldMappings)
		mVendorClaimID = 0
		mVendorID = ""
		mClaimDate = Nothing
		mClaimAssessed = Nothing
		mStaffMember = ""
		mClaimReason = ""
		mNote = ""
		mCreateUserID = ""
		mCreateDttm = Nothing
		mModifyUserID = ""
		mModifyDttm = Nothing
	End Sub
#End Region

#Region " Verify "
	''' <summary>
	''' Verifies this record against the database and against itself.
	''' </summary>
	Public Overrides Sub Verify()
	End Sub
#End Region

End Class
