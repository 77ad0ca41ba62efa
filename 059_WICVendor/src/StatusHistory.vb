' Represents one vendor status change record with its audit stamps, plus StatusHistories for typed
' indexed access over the shared business object collection. Each property stores and returns its
' backing field unchanged. InitObject wires the field mappings and resets the id and string fields
' to defaults.
Option Strict On
Public Class StatusHistories
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' The getter casts each stored element with CType, so an element that is not a StatusHistory
    ''' raises InvalidCastException. The setter stores the value as given.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As StatusHistory
        Get
            Return CType(MyBase.Item(index), StatusHistory)
        End Get
        Set(ByVal Value As StatusHistory)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class


Public Class StatusHistory
    Inherits DRALENIA.BPDS.BusinessObject


    ''' <summary>
    ''' Calls only the base constructor; the mappings and defaults in InitObject are set only when
    ''' InitObject itself runs.
    ''' </summary>
    Sub New()
        MyBase.New()
    End Sub

    Private mStatusHistoryId As Integer
    Public Property StatusHistoryId() As Integer
        Get
            Return mStatusHistoryId
        End Get
        Set(ByVal value As Integer)
            mStatusHistoryId = value
        End Set
    End Property

    Private mVendorId As String
    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal value As String)
            mVendorId = value
        End Set
    End Property

    Private mStatus As String
    Public Property Status() As String
        Get
            Return mStatus
        End Get
        Set(ByVal value As String)
            mStatus = value
        End Set
    End Property

    Private mDateofchange As Date
    Public Property Dateofchange() As Date
        Get
            Return mDateofchange
        End Get
        Set(ByVal value As Date)
            mDateofchange = value
        End Set
    End Property

    Private mUpdateRecord As String
    Public Property UpdateRecord() As String
        Get
            Return mUpdateRecord
        End Get
        Set(ByVal value As String)
            mUpdateRecord = value
        End Set
    End Property

    Private mCreateUserId As String
    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal value As String)
            mCreateUserId = value
        End Set
    End Property

    Private mCreateDTTM As Date
    Public Property CreateDTTM() As Date
        Get
            Return mCreateDTTM
        End Get
        Set(ByVal value As Date)
            mCreateDTTM = value
        End Set
    End Property

    Private mModifyUserId As String
    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal value As String)
            mModifyUserId = value
        End Set
    End Property

    Private mModifyDTTM As Date
    Public Property ModifyDTTM() As Date
        Get
            Return mModifyDTTM
        End Get
        Set(ByVal value As Date)
            mModifyDTTM = value
        End Set
    End Property

    Protected Overloads Overrides Sub InitObject()
        ' The mappings are assigned before FieldValues.Load so that Load receives the
        ' StatusHistory mappings just set.
        Me.FieldMappings = Mapping.StatusHistoryMapping.GetMappings()
        Me.FieldValues.Load(Me.FieldMappings)
        ' Ids reset to 0 and strings to empty. Dateofchange and the two timestamp fields are left
        ' as they were, which for a new object is Date.MinValue.
        mStatusHistoryId = 0
        mVendorId = ""
        mStatus = ""
        mUpdateRecord = ""
        mCreateUserId = ""
        mModifyUserId = ""
    End Sub

    Public Overrides Sub Verify()

    End Sub

End Class
