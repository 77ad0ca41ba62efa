' Defines a serializable clinic record and a typed collection of such records. The record keeps
' its ID uppercased on both write and read, and stores its three status integers as absolute
' values, so readers can treat them as non-negative. The constructor runs InitObject, which gives
' every field a non-null default, so the ToUpper and Trim calls below work on a fresh instance.
' The collection adds three lookups: by index, by ID (case-insensitive, returning a blank record
' on a miss) and by an agency and service-site pair.
Imports DRALENIA.BPDS

<Serializable()>
Public Class MIMETO_Clinic
    Inherits BusinessObject
#Region "Facility"
#Region " Variables "
    Private mMimetoClinicId As String

    Private mAgencyID As String

    Private mServiceSiteID As String

    Private mIsOnline As Integer
    Private mIsActive As Integer
    Private mIsDownloadable As Integer

    Private mAllowForceCheckOut As Boolean
    Private mDefaultToLocked As Boolean

    Private mCreateUserID As String

    Private mCreateDate As Date

    Private mModifyUserID As String

    Private mModifyDate As Date
#End Region

#Region " Properties "
    ''' <summary>
    ''' Both accessors uppercase the value, so "ab1" stored is read back as "AB1". Setting Nothing
    ''' throws a NullReferenceException because ToUpper is called on the incoming value.
    ''' </summary>
    Public Property MimetoClinicId As String
        Get
            Return mMimetoClinicId.ToUpper
        End Get
        Set(ByVal value As String)
            mMimetoClinicId = value.ToUpper()
        End Set
    End Property

    Public Property AgencyID As String
        Get
            Return mAgencyID
        End Get
        Set(ByVal Value As String)
            mAgencyID = Value
        End Set
    End Property
    Public Property ServiceSiteID As String
        Get
            Return mServiceSiteID
        End Get
        Set(ByVal Value As String)
            mServiceSiteID = Value
        End Set
    End Property
    ''' <summary>
    ''' The value is stored and returned through Math.Abs, so setting -1 reads back 1.
    ''' Integer.MinValue has no positive counterpart, so Math.Abs throws an OverflowException for
    ''' it. IsActive and IsDownloadable follow the same rule.
    ''' </summary>
    Public Property IsOnline As Integer
        Get
            Return Math.Abs(mIsOnline)
        End Get
        Set(ByVal Value As Integer)
            mIsOnline = Math.Abs(Value)
        End Set
    End Property
    Public Property IsActive As Integer
        Get
            Return Math.Abs(mIsActive)
        End Get
        Set(value As Integer)
            mIsActive = Math.Abs(value)
        End Set
    End Property
    Public Property IsDownloadable As Integer
        Get
            Return Math.Abs(mIsDownloadable)
        End Get
        Set(value As Integer)
            mIsDownloadable = Math.Abs(value)
        End Set
    End Property

    Public Property AllowForceCheckOut As Boolean
        Get
            Return mAllowForceCheckOut
        End Get
        Set(ByVal value As Boolean)
            mAllowForceCheckOut = value
        End Set
    End Property
    Public Property DefaultToLocked As Boolean
        Get
            Return mDefaultToLocked
        End Get
        Set(ByVal value As Boolean)
            mDefaultToLocked = value
        End Set
    End Property
    Public Property CreateUserID As String
        Get
            Return mCreateUserID
        End Get
        Set(ByVal Value As String)
            mCreateUserID = Value
        End Set
    End Property

    Public Property CreateDate As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set
    End Property

    Public Property ModifyUserID As String
        Get
            Return mModifyUserID
        End Get
        Set(ByVal Value As String)
            mModifyUserID = Value
        End Set
    End Property
    Public Property ModifyDate As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property

#End Region
    Private mDirty As Boolean = False
    Public Property Dirty As Boolean
        Get
            Return mDirty
        End Get
        Set(Value As Boolean)

            mDirty = Value
        End Set
    End Property
    Private mUpdatePreloadTables As Boolean = False
    Public Property UpdatePreloadTables As Boolean
        Get
            Return mUpdatePreloadTables
        End Get
        Set(Value As Boolean)

            mUpdatePreloadTables = Value
        End Set
    End Property


#Region "Methods"
    Public Sub New()
        InitObject()
    End Sub

    ''' <summary>
    ''' The constructor calls this to reset every field. Both check-out flags start True, and every
    ''' other number or flag starts at zero or False. Strings start empty rather than Nothing, which
    ''' keeps the MimetoClinicId getter and the Trim/ToUpper calls in IsInList from throwing on a
    ''' default instance.
    ''' </summary>
    Protected Overrides Sub InitObject()
        mMimetoClinicId = ""

        mAgencyID = ""

        mServiceSiteID = ""

        mIsOnline = 0

        mIsActive = 0
        mIsDownloadable = 0

        mAllowForceCheckOut = True
        mDefaultToLocked = True

        mCreateUserID = ""
        mCreateDate = Nothing
        mModifyUserID = ""
        mModifyDate = Nothing

        mDirty = False
        mUpdatePreloadTables = False

    End Sub

    Public Overrides Sub Verify()
    End Sub

#End Region

#End Region

End Class
''' <summary>
''' Typed collection over BusinessObjectCollection. Item(index) casts with CType, so an element that
''' is not a MIMETO_Clinic throws an InvalidCastException.
''' </summary>
Public Class MIMETO_Clinics
    Inherits BusinessObjectCollection

    Default Public Overloads ReadOnly Property Item(index As Integer) As MIMETO_Clinic
        Get
            Return CType(MyBase.Item(index), MIMETO_Clinic)
        End Get
    End Property


    ''' <summary>
    ''' Finds the first clinic whose ID matches, ignoring case. When nothing matches it returns a
    ''' new blank clinic, never Nothing, so callers must detect a miss by its empty MimetoClinicId.
    ''' </summary>
    Default Public Overloads ReadOnly Property Item(pguid As String) As MIMETO_Clinic
        Get
            Dim obj As New MIMETO_Clinic
            For Each bo As MIMETO_Clinic In Me
                ' The stored ID is already uppercase, so uppercasing only the argument is enough
                ' for a case-insensitive match: "abc" finds "ABC". Exit For keeps the first match
                ' when IDs repeat. A Nothing argument throws.
                If bo.MimetoClinicId = pguid.ToUpper Then
                    obj = bo
                    Exit For
                End If
            Next
            Return obj
        End Get
    End Property
    ''' <summary>
    ''' Returns True when any clinic has both agency ID s1 and service-site ID s2. Both sides are
    ''' trimmed and uppercased before comparing, so " ab " matches "AB". An empty collection returns
    ''' False.
    ''' </summary>
    Public ReadOnly Property IsInList(s1 As String, s2 As String) As Boolean
        Get
            For Each d As MIMETO_Clinic In Me
                If d.AgencyID.Trim.ToUpper = s1.Trim.ToUpper AndAlso d.ServiceSiteID.Trim.ToUpper = s2.Trim.ToUpper Then
                    Return True
                End If
            Next
            Return False
        End Get
    End Property
End Class
