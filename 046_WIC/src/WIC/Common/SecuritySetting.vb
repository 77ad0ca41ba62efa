' Stores one set of password and login policy values: minimum length, expiry days, reuse limit,
' required character classes, dictionary check, default and reset values, lockout values and
' session timeout. It also stores who created and last changed the record, and when. Each value
' sits in a private field behind a plain get/set property that checks nothing. The constructor
' runs InitObject. InitObject takes the mappings from Mapping.SecuritySettingsMapping, hands them
' to FieldValues.Load, and then resets the fields. Verify adds no validation, so a caller reads
' back exactly what it stored.
Imports WIC.Common

Namespace WIC.Common

Public Class SecuritySetting
    Inherits DRALENIA.BPDS.BusinessObject

#Region "mMembers"

    ''' <summary>
    ''' Record key. It is 0 after InitObject, because assigning Nothing to an Integer gives 0.
    ''' </summary>
    Private mSecuritySettingsID As Integer
    
    ''' <summary>
    ''' The integer policy counts (length, expiry days, reuse count) start at 0, and no property
    ''' rejects a zero or negative value.
    ''' </summary>
    Private mPwdMinimumLength As Integer
    
    Private mPwdExpiresAfterDays As Integer

    Private mPwdCannotReuseLast As Integer
    
    ''' <summary>
    ''' The four format flags and the dictionary flag start False. Nothing here ties them to
    ''' PwdMinimumLength, so all four set True with a minimum length of 2 is stored as given.
    ''' </summary>
    Private mPwdFormatUpper As Boolean

    Private mPwdFormatLower As Boolean

    Private mPwdFormatNumeric As Boolean

    Private mPwdFormatSpecialCharacters As Boolean
    
    Private mPwdDictionaryCheck As Boolean

    ''' <summary>
    ''' Both string policy values start as empty strings rather than Nothing, so string methods can
    ''' be called on them straight after construction.
    ''' </summary>
    Private mPwdDefaultType As String
    
    Private mPwdResetValue As String

    ''' <summary>
    ''' Lockout and timeout values are stored as raw numbers, and a fresh object holds 0 in each.
    ''' </summary>
    Private mLockoutMinutes As Integer
    
    Private mLockoutAfterAttempts As Integer
    
    Private mUserSessionTimeoutMinutes As Integer
    
    Private mCreateUserId As String
    
    ''' <summary>
    ''' The audit dates hold Date.MinValue (1/1/0001) until they are set, because Nothing for a Date
    ''' is its default value.
    ''' </summary>
    Private mCreateDttm As Date
    
    Private mModifyUserId As String
    
    Private mModifyDttm As Date

#End Region

#Region "Properties"
    Public Property SecuritySettingsID() As Integer
        Get
            Return mSecuritySettingsID
        End Get
        Set(ByVal value As Integer)
            mSecuritySettingsID = value
        End Set
    End Property

    Public Property PwdMinimumLength() As Integer
        Get
            Return mPwdMinimumLength
        End Get
        Set(ByVal value As Integer)
            mPwdMinimumLength = value
        End Set
    End Property

    Public Property PwdExpiresAfterDays() As Integer
        Get
            Return mPwdExpiresAfterDays
        End Get
        Set(ByVal value As Integer)
            mPwdExpiresAfterDays = value
        End Set
    End Property

    Public Property PwdCannotReuseLast() As Integer
        Get
            Return mPwdCannotReuseLast
        End Get
        Set(ByVal value As Integer)
            mPwdCannotReuseLast = value
        End Set
    End Property

    Public Property PwdFormatUpper() As Boolean
        Get
            Return mPwdFormatUpper
        End Get
        Set(ByVal value As Boolean)
            mPwdFormatUpper = value
        End Set
    End Property

    Public Property PwdFormatLower() As Boolean
        Get
            Return mPwdFormatLower
        End Get
        Set(ByVal value As Boolean)
            mPwdFormatLower = value
        End Set
    End Property

    Public Property PwdFormatNumeric() As Boolean
        Get
            Return mPwdFormatNumeric
        End Get
        Set(ByVal value As Boolean)
            mPwdFormatNumeric = value
        End Set
    End Property

    Public Property PwdFormatSpecialCharacters() As Boolean
        Get
            Return mPwdFormatSpecialCharacters
        End Get
        Set(ByVal value As Boolean)
            mPwdFormatSpecialCharacters = value
        End Set
    End Property

    Public Property PwdDictionaryCheck() As Boolean
        Get
            Return mPwdDictionaryCheck
        End Get
        Set(ByVal value As Boolean)
            mPwdDictionaryCheck = value
        End Set
    End Property

    Public Property PwdDefaultType() As String
        Get
            Return mPwdDefaultType
        End Get
        Set(ByVal value As String)
            mPwdDefaultType = value
        End Set
    End Property

    Public Property PwdResetValue() As String
        Get
            Return mPwdResetValue
        End Get
        Set(ByVal value As String)
            mPwdResetValue = value
        End Set
    End Property

    Public Property LockoutMinutes() As Integer
        Get
            Return mLockoutMinutes
        End Get
        Set(ByVal value As Integer)
            mLockoutMinutes = value
        End Set
    End Property

    Public Property LockoutAfterAttempts() As Integer
        Get
            Return mLockoutAfterAttempts
        End Get
        Set(ByVal value As Integer)
            mLockoutAfterAttempts = value
        End Set
    End Property

    Public Property UserSessionTimeoutMinutes() As Integer
        Get
            Return mUserSessionTimeoutMinutes
        End Get
        Set(ByVal value As Integer)
            mUserSessionTimeoutMinutes = value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal value As String)
            mCreateUserId = value
        End Set
    End Property

    ''' <summary>
    ''' Exposes the Date field as DateTime; in Visual Basic these are the same type, so no
    ''' conversion takes place.
    ''' </summary>
    Public Property CreateDtTm() As DateTime
        Get
            Return mCreateDttm
        End Get
        Set(ByVal value As DateTime)
            mCreateDttm = value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal value As String)
            mModifyUserId = value
        End Set
    End Property

    Public Property ModifyDttm() As DateTime
        Get
            Return mModifyDttm
        End Get
        Set(ByVal value As DateTime)
            mModifyDttm = value
        End Set
    End Property

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Runs InitObject so that the mappings are in place and the fields are reset before any
    ''' property is used.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub

    ''' <summary>
    ''' The mappings are fetched and passed to FieldValues.Load first; only after that are the
    ''' private fields put back to their starting values.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = Mapping.SecuritySettingsMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        ' Assigning Nothing gives each value type its default: 0 for the Integers and False for
        ' the Booleans.
        mSecuritySettingsID = Nothing
        mPwdMinimumLength = Nothing
        mPwdExpiresAfterDays = Nothing
        mPwdCannotReuseLast = Nothing
        mPwdFormatUpper = Nothing
        mPwdFormatLower = Nothing
        mPwdFormatNumeric = Nothing
        mPwdFormatSpecialCharacters = Nothing
        mPwdDictionaryCheck = Nothing
        mPwdDefaultType = ""
        mPwdResetValue = ""
        mLockoutMinutes = Nothing
        mLockoutAfterAttempts = Nothing
        mUserSessionTimeoutMinutes = Nothing
        ' CreateUserId starts as the text "0" (CStr(0)), while ModifyUserId starts as an empty
        ' string. Code that tests for an unset creator must therefore expect "0", not "".
        mCreateUserId = CStr(0)
        mCreateDttm = Nothing
        mModifyUserId = ""
        mModifyDttm = Nothing


    End Sub

    ''' <summary>
    ''' Empty override: the class checks no rule of its own, so a negative lockout count or an empty
    ''' reset value is kept unchanged.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
End Namespace
