' Holds one rescission record for a vendor (an amount, a date, a staff member and a note, plus
' create and modify audit stamps) and a typed list of such records. The constructor runs
' InitObject, which loads the column mappings into the inherited FieldMappings and FieldValues and
' then resets each backing field, so a new instance is set up before any property is read.
' Rescissions stores items through the base collection and casts them back when they are read.
Imports DRALENIA.BPDS.Base


''' <summary>
''' Business Object class for capturing Rescission for a given Retailer for reimbursement check(s) outstanding.
''' </summary>
Public Class Rescission
	Inherits DRALENIA.BPDS.BusinessObject


	' mRescissionID, mVendorId, mStaffMember, mNote, mRescissionAmount, mRescissionDate, mCreateUserID, mCreateDttm, mModifyUserId, mModifyDttm

	' mRescissionID (Int32-RescissionId)
	' mVendorId (VendorId)
	' mStaffMember (Staff Name)
	' mNote(Note)
	' mRescissionDate(Date)
	' mRescissionAmount(Rescission Amount)
	' mCreateUserID (User that created the record)
	' mCreateDttm (Create date/time)
	' mModifyUserID (User that modified the record)
	' mModifyDttm (Modify date/time)


#Region " Variable Declaration "

	Private mRescissionID As Int32

	Private mVendorID As String

	Private mRescissionDate As Date

	''' <summary>
	''' Decimal keeps currency amounts exact; after InitObject it is 0, because Nothing for a
	''' Decimal is zero.
	''' </summary>
	Private mRescissionAmount As Decimal

	Private mStaffMember As String

	Private mNote As String

	Private mCreateUserID As String

	Private mCreateDttm As Date

	Private mModifyUserID As String

	Private mModifyDttm As Date

#End Region


#Region " Properties "


	Public Property RescissionID() As Int32
		Get
			Return mRescissionID
		End Get
		Set(ByVal Value As Int32)
			mRescissionID = Value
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

	Public Property Note() As String
		Get
			Return mNote
		End Get
		Set(ByVal Value As String)
			mNote = Value
		End Set
	End Property

	Public Property RescissionDate() As Date
		Get
			Return mRescissionDate
		End Get
		Set(ByVal Value As Date)
			mRescissionDate = Value
		End Set
	End Property

	Public Property RescissionAmount() As Decimal
		Get
			Return mRescissionAmount
		End Get
		Set(ByVal Value As Decimal)
			mRescissionAmount = Value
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

#Region " Initialization "

	Sub New()
		' Called from the constructor so that the mappings and field defaults are in place before
		' any property is used.
		InitObject()
	End Sub


	Protected Overrides Sub InitObject()
		' FieldMappings must be assigned before FieldValues.Load, which receives it as the list to
		' load.
		FieldMappings = Mapping.RescissionMapping.GetMappings()
		FieldValues.Load(FieldMappings)

		' Nothing on a value type gives its default: 0 for the ID and the amount, and the minimum
		' Date value for the dates. An unsaved record therefore reads as ID 0, not as missing.
		mRescissionID = Nothing
		' Strings start as empty text rather than Nothing, so callers can read them without a null
		' check.
		mVendorID = ""
		mRescissionDate = Nothing
		mRescissionAmount = Nothing
		mStaffMember = ""
		mNote = ""
		mCreateUserID = ""
		mCreateDttm = Nothing
		mModifyUserID = ""
		mModifyDttm = Nothing
	End Sub

#End Region

#Region " Public Methods "

	''' <summary>
	''' Performs no checks, so any combination of values passes, including a zero amount or a blank
	''' vendor ID.
	''' </summary>
	Public Overrides Sub Verify()

	End Sub

#End Region

End Class

Public Class Rescissions
	Inherits DRALENIA.BPDS.BusinessObjectCollection

	Public Shadows Default Property Item(ByVal index As Integer) As Rescission
		Get
			' DirectCast needs the stored element to be a Rescission. Anything else placed through
			' the base collection makes this getter throw InvalidCastException.
			Return DirectCast(MyBase.Item(index), WIC.Vendor.Rescission)
		End Get
		Set(ByVal Value As Rescission)
			MyBase.Item(index) = Value
		End Set
	End Property

End Class
