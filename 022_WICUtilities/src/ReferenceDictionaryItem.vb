' Holds one reference dictionary entry: category, external id, description, sort value, active,
' system-defined and hidden flags, an update record value and create/modify audit values.
' IsActiveInChar turns the IsActive flag into a one-letter code on each read. InitObject loads
' mappings from ReferenceDictionaryItemMapping and resets the fields, but the constructor does not
' call it. ReferenceDictionaryItems holds these entries and can copy itself.
Imports DRALENIA.BPDS.Base
Public Class ReferenceDictionaryItem
    Inherits DRALENIA.BPDS.BusinessObject
#Region "Private Properties"

    Private mCategory As String
    Private mExternalId As String
    Private mDescription As String
    Private mSortValue As Integer
    Private mIsActive As Boolean
    Private mIsSystemDefined As Boolean
    Private mIsHidden As Boolean
    Private mUpdateRecord As String
    Private mCreateUser As String
    Private mCreateDate As DateTime
    Private mModifyUser As String
    Private mModifyDate As DateTime
    ''' <summary>
    ''' Backing store for IsActiveInChar, rewritten on every read of that property.
    ''' </summary>
    Private mIsActiveInChar As String

#End Region

#Region "Public Properties"

    ''' <summary>
    ''' Returns "Y" when IsActive is True and "N" otherwise, including on a new object where the
    ''' flag is False. It is recomputed each time, so it never lags behind a change to IsActive.
    ''' </summary>
    Public ReadOnly Property IsActiveInChar() As String
        Get
            If mIsActive = True Then
                mIsActiveInChar = "Y"
            Else
                mIsActiveInChar = "N"
            End If
            Return mIsActiveInChar
        End Get

    End Property

    Public Property Category() As String
        Get
            Return mCategory
        End Get
        Set(ByVal value As String)
            mCategory = value
        End Set
    End Property

    Public Property ExternalId() As String
        Get
            Return mExternalId
        End Get
        Set(ByVal value As String)
            mExternalId = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal value As String)
            mDescription = value
        End Set
    End Property

    ''' <summary>
    ''' Integer sort key with no range check; it reads 0 after InitObject.
    ''' </summary>
    Public Property SortValue() As Integer
        Get
            Return mSortValue
        End Get
        Set(ByVal value As Integer)
            mSortValue = value
        End Set
    End Property

    Public Property IsActive() As Boolean
        Get
            Return mIsActive
        End Get
        Set(ByVal value As Boolean)
            mIsActive = value
        End Set
    End Property

    Public Property IsSystemDefined() As Boolean
        Get
            Return mIsSystemDefined
        End Get
        Set(ByVal value As Boolean)
            mIsSystemDefined = value
        End Set
    End Property

    Public Property UpdateRecord() As String
        Get
            Return mUpdateRecord
        End Get
        Set(ByVal value As String)
            mUpdateRecord = value
        End Set
    End Property

    Public Property CreateUser() As String
        Get
            Return mCreateUser
        End Get
        Set(ByVal value As String)
            mCreateUser = value
        End Set
    End Property

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal value As DateTime)
            mCreateDate = value
        End Set
    End Property

    Public Property ModifyUser() As String
        Get
            Return mModifyUser
        End Get
        Set(ByVal value As String)
            mModifyUser = value
        End Set
    End Property

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal value As DateTime)
            mModifyDate = value
        End Set
    End Property

    ''' <summary>
    ''' Hidden flag kept apart from IsActive; neither property reads the other.
    ''' </summary>
    Public Property IsHidden() As Boolean
        Get
            Return mIsHidden
        End Get
        Set(ByVal value As Boolean)
            mIsHidden = value
        End Set
    End Property

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Empty; New does not run InitObject, so the strings start as Nothing rather than empty.
    ''' </summary>
    Public Sub New()

    End Sub

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Sets FieldMappings before FieldValues.Load uses it, then resets the twelve backed values.
    ''' mIsActiveInChar needs no reset because IsActiveInChar rewrites it.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = WIC.Utilities.Mapping.ReferenceDictionaryItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mCategory = ""
        mExternalId = ""
        mDescription = ""
        mSortValue = 0
        mIsActive = False
        mIsSystemDefined = False
        mUpdateRecord = ""
        mCreateUser = ""
        mCreateDate = Nothing
        mModifyUser = ""
        mModifyDate = Nothing
        mIsHidden = False
    End Sub

#End Region

#Region "Overrides"

    ''' <summary>
    ''' Empty override of the base Verify; no field is checked.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region
End Class
