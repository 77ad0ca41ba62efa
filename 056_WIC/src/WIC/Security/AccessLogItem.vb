' Holds one entry of an application usage log as a BPDS business object. An entry records the
' user, application, machine, agency and service site; the start and end as text; the date of use;
' a full name and clinic name; and who created and last modified the entry and when.
' AccessLogItems wraps a collection of these with a typed indexer. The constructor calls
' InitObject, which attaches the AccessLogItemMapping field mappings, loads FieldValues from them,
' and only then resets each member to a blank or zero default.
Imports System
Imports DRALENIA.BPDS

Namespace WIC.Security

	Public Class AccessLogItem
		Inherits DRALENIA.BPDS.BusinessObject

		Private mLogEntryId As Integer
		Private mAgencyId As String
		Private mServiceSiteId As String
		Private mUserId As String
		''' <summary>
		''' Start and end are kept as strings rather than dates, so callers must do any parsing,
		''' comparison or ordering of them themselves.
		''' </summary>
		Private mApplicationStart As String
		Private mApplicationEnd As String
		''' <summary>
		''' DateUsed is the only typed date describing the usage itself; it stays Date.MinValue
		''' until a value is assigned.
		''' </summary>
		Private mDateUsed As Date
		Private mApplicationName As String
		Private mMachineId As String
		Private mFullName As String
		Private mClinicName As String
		Private mCreateUserId As String
		Private mCreateDate As DateTime
		Private mModifyUserId As String
		Private mModifyDate As DateTime

		Property LogEntryId() As Integer
			Get
				LogEntryId = mLogEntryId
			End Get
			Set(ByVal Value As Integer)
				mLogEntryId = Value
			End Set
		End Property

		Property AgencyId() As String
			Get
				AgencyId = mAgencyId
			End Get
			Set(ByVal Value As String)
				mAgencyId = Value
			End Set
		End Property

		Property ServiceSiteId() As String
			Get
				ServiceSiteId = mServiceSiteId
			End Get
			Set(ByVal Value As String)
				mServiceSiteId = Value
			End Set
		End Property

		Property UserId() As String
			Get
				UserId = mUserId
			End Get
			Set(ByVal Value As String)
				mUserId = Value
			End Set
		End Property


		Property ApplicationStart() As String
			Get
				ApplicationStart = mApplicationStart
			End Get
			Set(ByVal Value As String)
				mApplicationStart = Value
			End Set
		End Property

		Public Property FullName() As String
			Get
				FullName = mFullName
			End Get
			Set(ByVal Value As String)
				mFullName = Value
			End Set
		End Property

		Public Property ClinicName() As String
			Get
				ClinicName = mClinicName
			End Get
			Set(ByVal Value As String)
				mClinicName = Value
			End Set
		End Property

		Property DateUsed() As Date
			Get
				DateUsed = mDateUsed
			End Get
			Set(ByVal Value As Date)
				mDateUsed = Value
			End Set
		End Property

		Property ApplicationEnd() As String
			Get
				ApplicationEnd = mApplicationEnd
			End Get
			Set(ByVal Value As String)
				mApplicationEnd = Value
			End Set
		End Property

		Property CreateUserId() As String
			Get
				CreateUserId = mCreateUserId
			End Get
			Set(ByVal Value As String)
				mCreateUserId = Value
			End Set
		End Property

		Property CreateDate() As DateTime
			Get
				CreateDate = mCreateDate
			End Get
			Set(ByVal Value As DateTime)
				mCreateDate = Value
			End Set
		End Property

		Property ModifyUserId() As String
			Get
				ModifyUserId = mModifyUserId
			End Get
			Set(ByVal Value As String)
				mModifyUserId = Value
			End Set
		End Property

		Property ModifyDate() As DateTime
			Get
				ModifyDate = mModifyDate
			End Get
			Set(ByVal Value As DateTime)
				mModifyDate = Value
			End Set
		End Property

		Public Property ApplicationName() As String
			Get
				ApplicationName = mApplicationName
			End Get
			Set(ByVal Value As String)
				mApplicationName = Value
			End Set
		End Property

		Public Property MachineId() As String
			Get
				MachineId = mMachineId
			End Get
			Set(ByVal Value As String)
				mMachineId = Value
			End Set
		End Property

		Public Sub New()
			MyBase.New()
			' Every new instance goes through InitObject here, so no member is Nothing right after
			' construction.
			Me.InitObject()
		End Sub

		Protected Overrides Sub InitObject()

			Me.FieldMappings = Mapping.AccessLogItemMapping.GetMappings()
			' Loads FieldValues from the mappings assigned on the line above; swapping these two
			' lines would load from whatever FieldMappings held before.
			Me.FieldValues.Load(Me.FieldMappings)

			' All fifteen members are reset here: the strings to empty, LogEntryId to zero, and
			' the three dates to Date.MinValue.
			mFullName = ""
			mClinicName = ""
			mLogEntryId = 0
			mAgencyId = String.Empty
			mServiceSiteId = String.Empty
			mUserId = String.Empty
			mApplicationStart = String.Empty
			mApplicationEnd = String.Empty
			mApplicationName = String.Empty
			mMachineId = String.Empty
			mDateUsed = Date.MinValue
			mCreateUserId = String.Empty
			mCreateDate = Date.MinValue
			mModifyUserId = String.Empty
			mModifyDate = Date.MinValue

		End Sub

		Public Overrides Sub Verify()

		End Sub

	End Class

	Public Class AccessLogItems
		Inherits DRALENIA.BPDS.BusinessObjectCollection

		Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As Security.AccessLogItem
			Get
				' The cast throws InvalidCastException if the element at that index is not an
				' AccessLogItem.
				Return CType(MyBase.Item(index), Security.AccessLogItem)
			End Get
		End Property

	End Class

End Namespace
