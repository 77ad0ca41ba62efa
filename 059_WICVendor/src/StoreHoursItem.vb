' Holds one vendor's weekly opening and closing times, with one open/close string pair for each
' day from Monday to Sunday, plus audit fields for who created and last changed the record. Each
' property reads and writes its private field directly, with no conversion or validation, so a
' time string is kept exactly as it was assigned. InitObject attaches the StoreHoursMapping field
' list, loads FieldValues from that list, and then resets every field to an empty string or
' DateTime.MinValue. The constructor does no work of its own, so the mapping and defaults exist
' only after InitObject has run.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.ExceptionHelper

Public Class StoreHoursItem
    Inherits BusinessObject

#Region "Class members"

    ''' <summary>
    ''' Links these hours to a vendor. It starts as an empty string, and nothing in this class
    ''' checks that it has been filled in before use.
    ''' </summary>
    Private mVendorId As String
    ''' <summary>
    ''' All open and close times are plain strings. Nothing here parses them, checks their format,
    ''' or compares an open time with its close time, so a day may hold any text or stay empty.
    ''' </summary>
    Private mMondayOpen As String
    Private mMondayClose As String
    Private mTuesdayOpen As String
    Private mTuesdayClose As String
    Private mWednesdayOpen As String
    Private mWednesdayClose As String
    Private mThursdayOpen As String
    Private mThursdayClose As String
    Private mFridayOpen As String
    Private mFridayClose As String
    Private mSaturdayOpen As String
    Private mSaturdayClose As String
    Private mSundayOpen As String
    Private mSundayClose As String
    ''' <summary>
    ''' Stored as given and defaulted to an empty string; this class attaches no meaning to its
    ''' value.
    ''' </summary>
    Private mUpdateRecordCode As String
    Private mCreateUserId As String
    ''' <summary>
    ''' DateTime is a value type and cannot be Nothing, so a new object reports DateTime.MinValue
    ''' here, the earliest value DateTime can hold, until a real date is assigned.
    ''' </summary>
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime

#End Region

#Region "Class properties"

#Region "Mapped fields"

    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property

    Public Property MondayOpen() As String
        Get
            Return mMondayOpen
        End Get
        Set(ByVal Value As String)
            mMondayOpen = Value
        End Set
    End Property

    Public Property MondayClose() As String
        Get
            Return mMondayClose
        End Get
        Set(ByVal Value As String)
            mMondayClose = Value
        End Set
    End Property

    Public Property TuesdayOpen() As String
        Get
            Return mTuesdayOpen
        End Get
        Set(ByVal Value As String)
            mTuesdayOpen = Value
        End Set
    End Property

    Public Property TuesdayClose() As String
        Get
            Return mTuesdayClose
        End Get
        Set(ByVal Value As String)
            mTuesdayClose = Value
        End Set
    End Property

    Public Property WednesdayOpen() As String
        Get
            Return mWednesdayOpen
        End Get
        Set(ByVal Value As String)
            mWednesdayOpen = Value
        End Set
    End Property

    Public Property WednesdayClose() As String
        Get
            Return mWednesdayClose
        End Get
        Set(ByVal Value As String)
            mWednesdayClose = Value
        End Set
    End Property

    Public Property ThursdayOpen() As String
        Get
            Return mThursdayOpen
        End Get
        Set(ByVal Value As String)
            mThursdayOpen = Value
        End Set
    End Property

    Public Property ThursdayClose() As String
        Get
            Return mThursdayClose
        End Get
        Set(ByVal Value As String)
            mThursdayClose = Value
        End Set
    End Property

    Public Property FridayOpen() As String
        Get
            Return mFridayOpen
        End Get
        Set(ByVal Value As String)
            mFridayOpen = Value
        End Set
    End Property

    Public Property FridayClose() As String
        Get
            Return mFridayClose
        End Get
        Set(ByVal Value As String)
            mFridayClose = Value
        End Set
    End Property

    Public Property SaturdayOpen() As String
        Get
            Return mSaturdayOpen
        End Get
        Set(ByVal Value As String)
            mSaturdayOpen = Value
        End Set
    End Property

    Public Property SaturdayClose() As String
        Get
            Return mSaturdayClose
        End Get
        Set(ByVal Value As String)
            mSaturdayClose = Value
        End Set
    End Property

    Public Property SundayOpen() As String
        Get
            Return mSundayOpen
        End Get
        Set(ByVal Value As String)
            mSundayOpen = Value
        End Set
    End Property

    Public Property SundayClose() As String
        Get
            Return mSundayClose
        End Get
        Set(ByVal Value As String)
            mSundayClose = Value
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

#End Region

    ''' <summary>
    ''' The body is empty and does not call InitObject, unlike the constructors of some sibling
    ''' classes. Mappings and defaults therefore depend on InitObject being run before the object is
    ''' used.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' FieldMappings must be assigned before FieldValues.Load, because Load takes that list as its
    ''' argument. If the two steps were reversed, the values list would be built from whatever
    ''' FieldMappings held beforehand. The string fields are then set to an empty string so that
    ''' reads on a fresh object return "" rather than Nothing.
    ''' </summary>
    Protected Overrides Sub InitObject()

        ' Set field mappings
        MyBase.FieldMappings = Vendor.Mapping.StoreHoursMapping.GetMappings

        ' Load field values list with mapped fields
        MyBase.FieldValues.Load(MyBase.FieldMappings)

        ' Set the default values for all the class objects
        mVendorId = ""
        mMondayOpen = ""
        mMondayClose = ""
        mTuesdayOpen = ""
        mTuesdayClose = ""
        mWednesdayOpen = ""
        mWednesdayClose = ""
        mThursdayOpen = ""
        mThursdayClose = ""
        mFridayOpen = ""
        mFridayClose = ""
        mSaturdayOpen = ""
        mSaturdayClose = ""
        mSundayOpen = ""
        mSundayClose = ""
        mUpdateRecordCode = ""
        mCreateUserId = ""
        mCreateDate = DateTime.MinValue
        mModifyUserId = ""
        mModifyDate = DateTime.MinValue
    End Sub

    ''' <summary>
    ''' Adds no validation, so Verify accepts any combination of field values, including empty times
    ''' and MinValue dates.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

End Class
