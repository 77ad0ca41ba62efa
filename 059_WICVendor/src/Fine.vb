' Holds a fine record, keyed by FineId for a VendorId, with a received date, an Integer received
' amount, an update record string and create and modify audit stamps. InitObject attaches
' FineMapping to the base, loads it into FieldValues and resets every field to a blank default.
' Verify is empty, so the object performs no validation.
Imports DRALENIA.BPDS
Imports WIC.Vendor.Mapping

Public Class Fine

    Inherits BusinessObject

#Region " Accessors "

    Private mFineId As Integer
    Public Property FineId() As Integer
        Get
            Return mFineId
        End Get
        Set(ByVal Value As Integer)
            mFineId = Value
        End Set
    End Property

    Private mVendorId As String
    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property

    Private mReceivedDate As DateTime
    Public Property ReceivedDate() As DateTime
        Get
            Return mReceivedDate
        End Get
        Set(ByVal Value As DateTime)
            mReceivedDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Integer type, so the amount holds whole units only, unlike FineViolation.FineAmount, which
    ''' is a Decimal.
    ''' </summary>
    Private mReceivedAmount As Integer
    Public Property ReceivedAmount() As Integer
        Get
            Return mReceivedAmount
        End Get
        Set(ByVal Value As Integer)
            mReceivedAmount = Value
        End Set
    End Property

    ''' <summary>
    ''' The property is named UpdateRecord here, as in Hearing, rather than UpdateRecordCode, which
    ''' the other classes in this set use.
    ''' </summary>
    Private mUpdateRecord As String
    Public Property UpdateRecord() As String
        Get
            Return mUpdateRecord
        End Get
        Set(ByVal Value As String)
            mUpdateRecord = Value
        End Set
    End Property

    Private mCreateUserId As String
    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    Private mCreateDate As DateTime
    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
            mCreateDate = Value
        End Set
    End Property

    Private mModifyUserId As String
    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property

    Private mModifyDate As DateTime
    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property

#End Region

#Region " Methods "

    Protected Overrides Sub InitObject()

        ' FieldValues.Load must follow the mapping assignment because it reads
        ' MyBase.FieldMappings.
        MyBase.FieldMappings = FineMapping.GetMappings()
        FieldValues.Load(MyBase.FieldMappings)

        mFineId = 0
        mVendorId = String.Empty
        mReceivedDate = DateTime.MinValue
        ' Nothing assigned to an Integer yields 0, so ReceivedAmount starts at 0, the same as
        ' FineId.
        mReceivedAmount = Nothing
        mUpdateRecord = String.Empty
        mCreateUserId = String.Empty
        mCreateDate = DateTime.MinValue
        mModifyUserId = String.Empty
        mModifyDate = DateTime.MinValue

    End Sub

    ''' <summary>
    ''' The empty body means Verify never rejects a Fine, even one whose amount or vendor id is
    ''' still blank.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
