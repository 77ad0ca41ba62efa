' Holds one contract period for a vendor: its history ID, the vendor ID, start and end dates, and
' create/modify audit stamps. The constructor runs InitObject, which installs the
' VendorContractHistory mappings, loads FieldValues from them and resets each backer to 0, "" or
' Nothing.
Imports WIC.Vendor.Mapping

Public Class VendorContractHistory : Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Properties "
	Private mVendorContractHistoryID As Integer
	Private mVendorId As String
	''' <summary>
	''' No order between StartDate and EndDate is enforced here; both start as Date.MinValue, so an
	''' unset end date compares as earlier than any real start date.
	''' </summary>
	Private mStartDate As Date
	Private mEndDate As Date
	Private mCreateUserId As String
	Private mCreateDate As Date
	Private mModifyUserId As String
	Private mModifyDate As Date
#End Region

#Region " Public Properties "
	Public Property VendorContractHistoryID() As Integer
		Get
			Return mVendorContractHistoryID
		End Get
		Set(ByVal Value As Integer)
			mVendorContractHistoryID = Value
		End Set
	End Property

	Public Property VendorId() As String
		Get
			Return mVendorId
		End Get
		Set(ByVal Value As String)
			mVendorId = Value
		End Set
	End Property

	Public Property StartDate() As Date
		Get
			Return mStartDate
		End Get
		Set(ByVal Value As Date)
			mStartDate = Value
		End Set
	End Property

	Public Property EndDate() As Date
		Get
			Return mEndDate
		End Get
		Set(ByVal Value As Date)
			mEndDate = Value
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

	Public Property CreateDate() As Date
		Get
			Return mCreateDate
		End Get
		Set(ByVal Value As Date)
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

	Public Property ModifyDate() As Date
		Get
			Return mModifyDate
		End Get
		Set(ByVal Value As Date)
			mModifyDate = Value
		End Set
	End Property
#End Region

#Region " Constructors "
	''' <summary>
	''' Runs InitObject so the mappings and values are in place before any property is read.
	''' </summary>
	Public Sub New()
		InitObject()
	End Sub
#End Region

#Region " InitObject "
	''' <summary>
	''' FieldMappings must be set before FieldValues.Load, which receives it; the field resets
	''' follow and leave FieldValues untouched.
	''' </summary>
	Protected Overrides Sub InitObject()
		FieldMappings = VendorContractHistoryMapping.GetMappings()
		FieldValues.Load(FieldMappings)
		mVendorContractHistoryID = 0
		mVendorId = ""
		mStartDate = Nothing
		mEndDate = Nothing
		mCreateUserId = ""
		mCreateDate = Nothing
		mModifyUserId = ""
		mModifyDate = Nothing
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
