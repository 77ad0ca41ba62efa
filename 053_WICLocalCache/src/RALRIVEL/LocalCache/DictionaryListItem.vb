' Holds one dictionary entry: a category, an external ID, a description, a sort order and three
' Y/N flags. All four constructors pass their values to the eight-argument InitObject. InitObject
' routes each value through the property setters, so text is trimmed, the sort value is parsed
' from a string, and each flag string becomes a Boolean. The flag getters turn the stored Booleans
' back into "Y" or "N".
Imports WIC.LocalCache
Namespace Global.WIC.LocalCache
Public Class DictionaryListItem
    Inherits DRALENIA.BPDS.BusinessObject

    ''' <summary>
    ''' Writing CategoryID through its property also overwrites mCategoryName, so the two stay
    ''' paired unless InitObject replaces the name afterwards.
    ''' </summary>
    Private mCategoryID As Dictionary.DictionaryCategoryEnum
    Private mCategoryName As String
    Private mExternalID As String
    Private mDescription As String
    Private mSortValue As Integer
    Private mActive As Boolean
    Private mSystemDefined As Boolean
    Private mHidden As Boolean

    Public Property CategoryID() As Dictionary.DictionaryCategoryEnum
        Get
            Return mCategoryID
        End Get
        Set(ByVal Value As Dictionary.DictionaryCategoryEnum)
            Me.mCategoryID = Value
            ' The category name comes from the enum member's name, so dcGender gives "dcGender",
            ' and a value with no named member gives its number as text.
            Me.mCategoryName = CType(Value, Dictionary.DictionaryCategoryEnum).ToString()
        End Set
    End Property

    Public ReadOnly Property Category() As String
        Get
            Return mCategoryName
        End Get
    End Property

    Public Property ExternalID() As String
        Get
            Return mExternalID
        End Get
        Set(ByVal Value As String)
            ' Value must not be Nothing, since Trim is called on it; " A1 " is stored as "A1".
            mExternalID = Value.Trim()
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value.Trim()
        End Set
    End Property

    Public Property SortValue() As Integer
        Get
            Return mSortValue
        End Get
        Set(ByVal Value As Integer)
            mSortValue = Value
        End Set
    End Property

    Public Property Active() As String
        Get
            ' IIf returns Object, which is why ToString is needed to produce the String result.
            Return IIf(mActive = True, "Y", "N").ToString()
        End Get
        Set(ByVal Value As String)
            ' The test ignores case, so "y" and "Y" both give True, while any other text,
            ' including "", gives False; Nothing would throw on ToUpper.
            mActive = (Value.ToUpper() = "Y")
        End Set
    End Property

    Public Property SystemDefined() As String
        Get
            Return IIf(mSystemDefined = True, "Y", "N").ToString()
        End Get
        Set(ByVal Value As String)
            mSystemDefined = (Value.ToUpper() = "Y")
        End Set
    End Property

    Public Property Hidden() As String
        Get
            Return IIf(mHidden = True, "Y", "N").ToString()
        End Get
        Set(ByVal Value As String)
            mHidden = (Value.ToUpper() = "Y")
        End Set
    End Property

    Public Overrides Sub Verify()
    End Sub

    Public Sub New()
        ' A default item is category dcGender with empty texts, sort 0, active, not system-defined
        ' and not hidden.
        Me.InitObject(Dictionary.DictionaryCategoryEnum.dcGender, String.Empty, String.Empty, String.Empty, "0", "Y", "N", "N")
    End Sub

    Public Sub New(ByVal catid As Dictionary.DictionaryCategoryEnum, ByVal externalid As String, ByVal description As String, ByVal sortvalue As String)
        ' Items built this way are always active, not system-defined and not hidden, and they take
        ' their category name from the enum.
        Me.InitObject(catid, String.Empty, externalid, description, sortvalue, "Y", "N", "N")
    End Sub

    Public Sub New(ByVal catagoryID As Dictionary.DictionaryCategoryEnum, ByVal externalID As String, ByVal description As String, ByVal sortValue As String, ByVal active As String, ByVal systemDefined As String, ByVal hidden As String)
        Me.InitObject(catagoryID, String.Empty, externalID, description, sortValue, active, systemDefined, hidden)
    End Sub

    Public Sub New(ByVal catagoryID As Dictionary.DictionaryCategoryEnum, ByVal categoryName As String, ByVal externalID As String, ByVal description As String, ByVal sortValue As String, ByVal active As String, ByVal systemDefined As String, ByVal hidden As String)
        Me.InitObject(catagoryID, categoryName, externalID, description, sortValue, active, systemDefined, hidden)
    End Sub

    Private Sub InitObject()
        Me.mCategoryName = ""
        Me.mExternalID = ""
        Me.mDescription = ""
        Me.mSortValue = 0
        'Leave other properties as defaulted from New
    End Sub

    Private Sub InitObject(ByVal catagoryID As Dictionary.DictionaryCategoryEnum, ByVal categoryName As String, ByVal externalID As String, ByVal description As String, ByVal sortValue As String, ByVal active As String, ByVal systemDefined As String, ByVal hidden As String)
        Me.CategoryID = catagoryID
        ' This runs after CategoryID, so a given name replaces the enum name that setter stored,
        ' and an empty name keeps the enum name.
        If Not String.IsNullOrEmpty(categoryName) Then Me.mCategoryName = categoryName
        Me.ExternalID = externalID
        Me.Description = description
        ' Visual Basic copies the ByRef argument back through the SortValue setter after the call,
        ' so "12" stores 12 and unparsable text such as "abc" stores 0.
        Integer.TryParse(sortValue, Me.SortValue)
        ' The three flag arguments must not be Nothing, because each setter calls ToUpper on them.
        Me.Active = active
        Me.SystemDefined = systemDefined
        Me.Hidden = hidden
    End Sub

End Class
End Namespace
