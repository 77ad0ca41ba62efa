' Holds one age category record: an ID, a status code, a description, an age method code, a
' minimum and maximum age, a sort value, an active flag and audit fields. Each property reads and
' writes its own field with no checks. InitObject attaches AgeCategoryMapping, loads it into
' FieldValues and resets the fields. Verify accepts any values, so nothing here keeps MinAge no
' greater than MaxAge.
Namespace WIC.Common
Public Class AgeCategory
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Member Variables "
    ''' <summary>
    ''' The ID is text, unlike the integer IDs of Address and AddressCrossRef, so an unset ID is an
    ''' empty string rather than 0.
    ''' </summary>
    Private mAgeCategoryId As String
    Private mWicStatusCode As String
    Private mDescription As String
    Private mAgeMethodCode As String
    Private mMinAge As Integer
    Private mMaxAge As Integer
    Private mSortValue As Integer
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    Private mIsActive As Boolean
#End Region

#Region " Properties "

    Public Property AgeCategoryId() As String
        Get
            Return mAgeCategoryId
        End Get
        Set(ByVal Value As String)
            mAgeCategoryId = Value
        End Set
    End Property


    Public Property WicStatusCode() As String
        Get
            Return mWicStatusCode
        End Get
        Set(ByVal Value As String)
            mWicStatusCode = Value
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

    Public Property AgeMethodCode() As String
        Get
            Return mAgeMethodCode
        End Get
        Set(ByVal Value As String)
            mAgeMethodCode = Value
        End Set
    End Property


    ''' <summary>
    ''' MinAge and MaxAge are stored as given. This class never compares them to each other or to an
    ''' age, and never reads AgeMethodCode.
    ''' </summary>
    Public Property MinAge() As Integer
        Get
            Return mMinAge
        End Get
        Set(ByVal Value As Integer)
            mMinAge = Value
        End Set
    End Property


    Public Property MaxAge() As Integer
        Get
            Return mMaxAge
        End Get
        Set(ByVal Value As Integer)
            mMaxAge = Value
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

    Public Property IsActive() As Boolean
        Get
            Return mIsActive
        End Get
        Set(ByVal Value As Boolean)
            mIsActive = Value
        End Set
    End Property
#End Region

#Region " New "
    ''' <summary>
    ''' The base BusinessObject constructor runs implicitly before this empty body, which adds no
    ''' setup of its own.
    ''' </summary>
    Public Sub New()
        ' Nothing to do at this time.
    End Sub
#End Region

#Region " DRALENIA.BPDS.BusinessObject Overrides "
    Protected Overrides Sub InitObject()
        FieldMappings = WIC.Common.Mapping.AgeCategoryMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        mAgeCategoryId = ""
        mWicStatusCode = ""
        mDescription = ""
        mAgeMethodCode = ""
        mMinAge = 0
        mMaxAge = 0
        mSortValue = 0
        mCreateUserId = ""
        ' Nothing gives Date.MinValue, so unset audit dates read as that minimum.
        mCreateDate = Nothing
        mModifyUserId = ""
        ' mIsActive is not reset here, so it keeps its current value, which is False on a newly
        ' created object.
        mModifyDate = Nothing
    End Sub
    ''' <summary>
    ''' Empty override: a negative age or a MinAge above MaxAge still passes.
    ''' </summary>
    Public Overrides Sub Verify()
        'No verification at this time
    End Sub
#End Region

End Class
End Namespace
