' NonWicWoman holds one woman's name, address, phone and audit fields, is mapped to the database
' by NonWicWomanMapping, and is what NonWicMananger loads, saves and deletes. The constructor runs
' InitObject, so each new instance already has its mappings loaded and every field set to empty,
' zero or DateTime.MinValue. The string setters trim, so values assigned through them are stored
' without leading or trailing spaces.
Option Explicit On
Option Strict On

Imports System
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Public Class NonWicWoman
    Inherits BusinessObject


#Region " Private Class Data "
    ''' <summary>
    ''' Zero until set or loaded; NonWicMananger sets it before DBHelper.Load to pick the row.
    ''' </summary>
    Private mNonWicWomanId As Integer
    Private mLastName As String
    Private mFirstName As String
    Private mMiddleInitial As String
    Private mAddress As String
    Private mCity As String
    Private mState As String
    Private mTelephone As String
    Private mZipCode As String
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime
#End Region

    Public Property LastName() As String
        Get
            Return mLastName
        End Get
        Set(ByVal Value As String)
            ' Trim is called on the incoming value itself, so assigning Nothing to this or any
            ' other trimming setter raises a NullReferenceException.
            mLastName = Value.Trim()
        End Set
    End Property

    Public Property Telephone() As String
        Get
            Return mTelephone
        End Get
        Set(ByVal Value As String)
            mTelephone = Value.Trim()
        End Set
    End Property

    Public Property ZipCode() As String
        Get
            Return mZipCode
        End Get
        Set(ByVal Value As String)
            mZipCode = Value.Trim()
        End Set
    End Property

    ''' <summary>
    ''' Unlike the string properties, the id is stored exactly as given.
    ''' </summary>
    Public Property NonWicWomanId() As Integer
        Get
            Return mNonWicWomanId
        End Get
        Set(ByVal value As Integer)
            mNonWicWomanId = value
        End Set
    End Property

    Public Property MiddleInitial() As String
        Get
            Return mMiddleInitial
        End Get
        Set(ByVal Value As String)
            mMiddleInitial = Value.Trim()
        End Set
    End Property

    Public Property City() As String
        Get
            Return mCity
        End Get
        Set(ByVal Value As String)
            mCity = Value.Trim()
        End Set
    End Property

    Public Property FirstName() As String
        Get
            Return mFirstName
        End Get
        Set(ByVal Value As String)
            mFirstName = Value.Trim()
        End Set
    End Property

    Public Property Address() As String
        Get
            Return mAddress
        End Get
        Set(ByVal Value As String)
            mAddress = Value.Trim()
        End Set
    End Property

    Public Property State() As String
        Get
            Return mState
        End Get
        Set(ByVal Value As String)
            mState = Value.Trim()
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value.Trim()
        End Set
    End Property

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
            mCreateDate = Value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value.Trim()
        End Set
    End Property

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property


#Region "Constructors"
    Public Sub New()
        InitObject()
    End Sub
#End Region


#Region "BusinessObject methods"
    ''' <summary>
    ''' The mappings are assigned before FieldValues.Load, which takes them as its argument. Fields
    ''' are then reset to non-null values, so the string properties of a new instance read as empty
    ''' rather than Nothing.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = NonWicApp.Mapping.NonWicWomanMapping.GetMappings

        FieldValues.Load(FieldMappings)

        mNonWicWomanId = 0
        mFirstName = String.Empty
        mLastName = String.Empty
        mMiddleInitial = String.Empty
        mAddress = String.Empty
        mCity = String.Empty
        mTelephone = String.Empty
        mZipCode = String.Empty
        mState = String.Empty
        mCreateUserId = String.Empty
        mCreateDate = DateTime.MinValue
        mModifyUserId = String.Empty
        mModifyDate = DateTime.MinValue

    End Sub

    ''' <summary>
    ''' Adds no rules and leaves BrokenRules as it is, so every woman passes validation.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
