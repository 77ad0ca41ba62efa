' Two business objects live here: a typed collection whose default indexer casts each stored
' element to VendorStamp, and a record class holding one stamp history event for a vendor together
' with its create and modify audit fields. The record's InitObject attaches the field mappings
' from VendorStampHistoryMapping and loads the base FieldValues from them. It then resets every
' backing field to an empty string, zero or Date.MinValue, so a fresh record starts from defined
' values. The properties are plain getters and setters with no checks.
Imports WIC.Vendor.Mapping
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.LocalCache
Imports DRALENIA.BPDS.Base

Public Class VendorStamps
    Inherits BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As VendorStamp
        Get
            ' The cast throws InvalidCastException if an element of another type was stored at
            ' this index through the base collection.
            Return CType(MyBase.Item(index), VendorStamp)
        End Get
        Set(ByVal Value As VendorStamp)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class

Public Class VendorStampHistory
    Inherits BusinessObject

    Private mVendorStampHistoryId As Integer
    Private mVendorId As String
    Private mEventDate As DateTime
    Private mStampNumber As String
    ''' <summary>
    ''' The event type is kept as a plain number with no range check, and InitObject resets it to 0.
    ''' </summary>
    Private mEventType As Int32
    Private mStatus As String
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime

    Public Property VendorStampHistoryId() As Integer
        Get
            Return mVendorStampHistoryId
        End Get
        Set(ByVal Value As Integer)
            mVendorStampHistoryId = Value
        End Set
    End Property

    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property

    Public Property EventDate() As DateTime
        Get
            Return mEventDate
        End Get
        Set(ByVal Value As DateTime)
            mEventDate = Value
        End Set
    End Property

    Public Property Status() As String
        Get
            Return mStatus
        End Get
        Set(ByVal Value As String)
            mStatus = Value
        End Set
    End Property

    Public Property EventType() As Int32
        Get
            Return mEventType
        End Get
        Set(ByVal Value As Int32)
            mEventType = Value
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

    Public Property StampNumber() As String
        Get
            Return mStampNumber
        End Get
        Set(ByVal Value As String)
            mStampNumber = Value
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

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
            mCreateDate = Value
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

    Protected Overrides Sub InitObject()

        ' The mappings must be assigned before FieldValues.Load, because the load reads them from
        ' MyBase.FieldMappings.
        MyBase.FieldMappings = VendorStampHistoryMapping.GetMappings()
        MyBase.FieldValues.Load(MyBase.FieldMappings)

        mVendorStampHistoryId = 0
        mVendorId = String.Empty
        ' Date.MinValue marks the three date fields as unset, since a DateTime field cannot be
        ' null.
        mEventDate = Date.MinValue
        mStampNumber = String.Empty
        mEventType = 0
        mStatus = String.Empty
        mCreateUserId = String.Empty
        mCreateDate = Date.MinValue
        mModifyUserId = String.Empty
        mModifyDate = Date.MinValue

    End Sub

    'The Verify method actually doesn't do anything.  It's just required by the base class.
    Public Overrides Sub Verify()

    End Sub
End Class
