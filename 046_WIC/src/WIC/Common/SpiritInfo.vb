' Holds one named value with a description and fields recording who created and changed it and
' when, each behind a plain get/set property. The constructor runs InitObject, which loads the
' mappings from Mapping.SpiritInfoMapping into FieldValues and then resets the fields. Verify adds
' no checks.
Imports WIC.Common
Namespace WIC.Common
<Serializable()> _
Public Class SpiritInfo
	Inherits DRALENIA.BPDS.BusinessObject

#Region "mMembers"

	Private mName As String
	Private mValue As String
	Private mDescription As String
    Private mCreateUserId As String
	Private mCreateDate As Date
    Private mModifyUserId As String
	Private mModifyDate As Date
#End Region

#Region "Properties"

	Public Property Name() As String
		Get
			Return mName
		End Get
		Set(ByVal Value As String)
			mName = Value
		End Set
	End Property

	''' <summary>
	''' The setter's parameter is also called Value. Inside the setter that name refers to the
	''' parameter, not the property, so mValue receives the incoming string.
	''' </summary>
	Public Property Value() As String
		Get
			Return mValue
		End Get
		Set(ByVal Value As String)
			mValue = Value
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

#Region "Public Methods"

	Public Sub New()
		InitObject()
	End Sub

	Protected Overrides Sub InitObject()
		FieldMappings = Mapping.SpiritInfoMapping.GetMappings
		FieldValues.Load(FieldMappings)
        ' The strings start empty rather than Nothing. Both dates start at Date.MinValue, the Date
        ' default that assigning Nothing produces.
        mName = ""
        mValue = ""
        mDescription = ""
        mCreateUserId = ""
		mCreateDate = Nothing
        mModifyUserId = ""
		mModifyDate = Nothing
	End Sub

	''' <summary>
	''' Empty override, so an empty Name or Value is not rejected by this class.
	''' </summary>
	Public Overrides Sub Verify()

	End Sub

#End Region
End Class
End Namespace
