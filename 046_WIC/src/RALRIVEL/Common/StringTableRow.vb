' Abstract base for rows of the tables mapped by StringTableRowMapping, holding an ID, a hash, a
' description and audit fields. Each subclass only overrides GetMappings to name its table, key
' column and ID procedure. InitObject calls that override to set FieldMappings and then resets the
' fields.
Namespace WIC.Common
<Serializable()> _
Public MustInherit Class StringTableRow
	Inherits DRALENIA.BPDS.BusinessObject

	Private mID As Integer
	Private mSHA1Hash As String
    Private mDescription As String
	Private mCreateUserID As String
	Private mCreateDate As Date
	Private mModifyUserID As String
	Private mModifyDate As Date

    '-----------------------------------------------------------------------------
    ' GetMappings - Get the information about the table.
    '
    '-----------------------------------------------------------------------------
	Public MustOverride Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

	Public Property ID() As Integer
		Get
			Return mID
		End Get
		Set(ByVal Value As Integer)
			mID = Value
		End Set
	End Property

    Public Property SHA1Hash() As String
        Get
            Return mSHA1Hash
        End Get
        Set(ByVal Value As String)
            mSHA1Hash = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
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

	Public Property CreateDate() As Date
		Get
			Return mCreateDate
		End Get
		Set(ByVal Value As Date)
			mCreateDate = Value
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

	Public Property ModifyDate() As Date
		Get
			Return mModifyDate
		End Get
		Set(ByVal Value As Date)
			mModifyDate = Value
		End Set
	End Property

	Public Sub New()

	End Sub

	Protected Overrides Sub InitObject()
		MyBase.InitObject()

		' Overridable call made from base-class code: an override must not depend on fields of the
		' subclass, and the overrides here pass only constant names.
		FieldMappings = GetMappings()

		mID = 0
        mSHA1Hash = String.Empty
        mDescription = String.Empty
		mCreateUserID = String.Empty
		' Nothing assigned to a Date gives Date.MinValue, the same empty date the other business
		' objects use.
		mCreateDate = Nothing
		mModifyUserID = String.Empty
		mModifyDate = Nothing
	End Sub

	Public Overrides Sub Verify()		'override so we can write our own custom validation
	End Sub

End Class
End Namespace
