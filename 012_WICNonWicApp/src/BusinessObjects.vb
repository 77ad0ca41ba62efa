' Holds one infant record tied to a woman through NonWicWomanId, plus a typed collection of such
' records. The constructor calls InitObject, which attaches the field mappings from
' NonWicInfantMapping, loads the base FieldValues from them, and then resets each field to zero,
' an empty string or the default Date. The properties are plain accessors with two exceptions: the
' two user-id setters trim their input, and FullName builds a display name from the three name
' parts.
Imports DRALENIA
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.NonWicApp.Mapping

Public Class NonWicInfant
	Inherits BPDS.BusinessObject

#Region "  Class Member Declarations  "

	Dim mNonWicWomanInfantId As Integer
	Dim mFirstName, mMiddleInitial, mLastName As String
	Dim mNonWicWomanId As Integer
	Dim mDateOfBirth As Date
	Dim mCreateUserId, mModifyUserId As String
	Dim mCreateDate, mModifyDate As Date

#End Region

#Region "  Class Property Declarations  "

	Public Property NonWicWomanInfantId() As Integer
		Get
			Return mNonWicWomanInfantId
		End Get
		Set(ByVal Value As Integer)
			mNonWicWomanInfantId = Value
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

	Public Property NonWicWomanId() As Integer
		Get
			Return mNonWicWomanId
		End Get
		Set(ByVal Value As Integer)
			mNonWicWomanId = Value
		End Set
	End Property

	Public Property MiddleInitial() As String
		Get
			Return mMiddleInitial
		End Get
		Set(ByVal Value As String)
			mMiddleInitial = Value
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

	Public Property DateOfBirth() As Date
		Get
			Return mDateOfBirth
		End Get
		Set(ByVal Value As Date)
			mDateOfBirth = Value
		End Set
	End Property

	Public Property CreateUserId() As String
		Get
			Return mCreateUserId
		End Get
		Set(ByVal Value As String)
			' The value is trimmed before it is stored, so " abc " is kept as "abc". ModifyUserId
			' does the same.
			mCreateUserId = Value.Trim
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
			mModifyUserId = Value.Trim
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

	Public ReadOnly Property FullName() As String
		Get
			' A middle initial that is only blanks counts as absent. For example, LastName
			' "Smith", MiddleInitial "J" and FirstName "Ann" give "Smith J. Ann", while an initial
			' of " " gives "Smith Ann".
			If mMiddleInitial.Trim.Length > 0 Then
				Return mLastName & " " & mMiddleInitial & ". " & mFirstName
			Else
				Return mLastName & " " & mFirstName
			End If
		End Get
	End Property

#End Region

#Region "  Class Method Declarations  "

	'  Set properties with meaningful defaults and create needed collections.
	Public Sub New()
		MyBase.New()
		InitObject()
	End Sub

	Protected Overrides Sub InitObject()
		'  Specify the table name, the mapping collection, and load the FieldValues collection.
		FieldMappings = NonWicInfantMapping.GetMappings
		FieldValues.Load(FieldMappings)

		mNonWicWomanInfantId = 0
		mFirstName = String.Empty
		mNonWicWomanId = 0
		mMiddleInitial = String.Empty
		mLastName = String.Empty
		' Assigning Nothing to a Date gives Date.MinValue, so unset dates read as that value, not
		' as a null.
		mDateOfBirth = Nothing
		mCreateUserId = String.Empty
		mCreateDate = Nothing
		mModifyUserId = String.Empty
		mModifyDate = Nothing
	End Sub


	'  Override the Verify business rules.
	Public Overrides Sub Verify()
	End Sub

#End Region

End Class

   ''' <summary>
   '''     Non Wic Infant collection class
   ''' </summary>
Public Class NonWicInfants
       Inherits BPDS.BusinessObjectCollection

#Region "  Class Method Declarations  "

	' Gets the Infant from the list
	Public Shadows Default Property Item(ByVal Index As Integer) As NonWicInfant
		Get
			' The base item is cast to NonWicInfant on read. An element of any other type makes
			' CType throw InvalidCastException.
			Return CType(MyBase.Item(Index), NonWicInfant)
		End Get
		Set(ByVal value As NonWicInfant)
			MyBase.Item(Index) = value
		End Set
	End Property

#End Region

End Class
