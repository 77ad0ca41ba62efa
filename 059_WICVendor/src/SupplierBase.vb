' Holds a supplier's name, postal address, telephone number and contact person, plus an update
' code and audit fields. Unlike its sibling classes, its InitObject neither assigns FieldMappings
' nor loads FieldValues; it only resets the fields to empty strings or DateTime.MinValue. No
' constructor is declared, so Visual Basic supplies a public parameterless one that calls the base
' constructor and nothing more. Every property is a direct pass-through with no validation.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.ExceptionHelper

Public Class SupplierBase
    Inherits BusinessObject

#Region "Class members"

    Private mName As String
    Private mAddress1 As String
    Private mAddress2 As String
    Private mCity As String
    ''' <summary>
    ''' StateCode and ZipCode are free strings; no length, case or digit checks are applied, so any
    ''' text is kept as given.
    ''' </summary>
    Private mStateCode As String
    Private mZipCode As String
    ''' <summary>
    ''' The telephone number is stored as text, so any punctuation or spacing is kept exactly as
    ''' assigned.
    ''' </summary>
    Private mTelephone As String
    Private mContactTitle As String
    ''' <summary>
    ''' The contact name is split into title, salutation, first name and last name. No combined name
    ''' is built here, so callers must join the parts themselves.
    ''' </summary>
    Private mContactSalutation As String
    Private mContactFirstName As String
    Private mContactLastName As String
    ''' <summary>
    ''' Stored as given and defaulted to an empty string; this class does not interpret it.
    ''' </summary>
    Private mUpdateRecordCode As String
    Private mCreateUserId As String
    ''' <summary>
    ''' Audit dates default to DateTime.MinValue because a DateTime cannot be Nothing.
    ''' </summary>
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime

#End Region

#Region "Class properties"

    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal Value As String)
            mName = Value
        End Set
    End Property

    Public Property Address1() As String
        Get
            Return mAddress1
        End Get
        Set(ByVal Value As String)
            mAddress1 = Value
        End Set
    End Property

    Public Property Address2() As String
        Get
            Return mAddress2
        End Get
        Set(ByVal Value As String)
            mAddress2 = Value
        End Set
    End Property

    Public Property City() As String
        Get
            Return mCity
        End Get
        Set(ByVal Value As String)
            mCity = Value
        End Set
    End Property

    Public Property StateCode() As String
        Get
            Return mStateCode
        End Get
        Set(ByVal Value As String)
            mStateCode = Value
        End Set
    End Property

    Public Property ZipCode() As String
        Get
            Return mZipCode
        End Get
        Set(ByVal Value As String)
            mZipCode = Value
        End Set
    End Property

    Public Property Telephone() As String
        Get
            Return mTelephone
        End Get
        Set(ByVal Value As String)
            mTelephone = Value
        End Set
    End Property

    Public Property ContactTitle() As String
        Get
            Return mContactTitle
        End Get
        Set(ByVal Value As String)
            mContactTitle = Value
        End Set
    End Property

    Public Property ContactSalutation() As String
        Get
            Return mContactSalutation
        End Get
        Set(ByVal Value As String)
            mContactSalutation = Value
        End Set
    End Property

    Public Property ContactFirstName() As String
        Get
            Return mContactFirstName
        End Get
        Set(ByVal Value As String)
            mContactFirstName = Value
        End Set
    End Property

    Public Property ContactLastName() As String
        Get
            Return mContactLastName
        End Get
        Set(ByVal Value As String)
            mContactLastName = Value
        End Set
    End Property

    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal Value As String)
            mUpdateRecordCode = Value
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
            mModifyUserId = Value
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

#End Region

    ''' <summary>
    ''' There is no FieldMappings assignment and no FieldValues.Load call here, so this override
    ''' only sets defaults. The strings become "" so that reads on a fresh object never return
    ''' Nothing.
    ''' </summary>
    Protected Overrides Sub InitObject()

        ' Set the default values for all the class objects
        mName = ""
        mAddress1 = ""
        mAddress2 = ""
        mCity = ""
        mStateCode = ""
        mZipCode = ""
        mTelephone = ""
        mContactTitle = ""
        mContactSalutation = ""
        mContactFirstName = ""
        mContactLastName = ""
        mUpdateRecordCode = ""
        mCreateUserId = ""
        mCreateDate = DateTime.MinValue
        mModifyUserId = ""
        mModifyDate = DateTime.MinValue
    End Sub

    ''' <summary>
    ''' Empty, so Verify accepts any supplier, including one whose name and address fields are all
    ''' empty.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

End Class
