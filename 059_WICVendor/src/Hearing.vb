' Holds a hearing record for a vendor: a hearing id, a text Rescheduled value, the hearing date,
' an update record string and create and modify audit stamps. InitObject attaches HearingMapping
' to the base, loads it into FieldValues and resets each id to 0, each string to empty and each
' date to DateTime.MinValue. Verify is empty, so no validation runs.
Imports DRALENIA.BPDS
Imports WIC.Vendor.Mapping

Public Class Hearing

    Inherits BusinessObject

#Region " Accessors "

    Private mHearingId As Integer

    Public Property HearingId() As Integer
        Get
            Return mHearingId
        End Get
        Set(ByVal Value As Integer)
            mHearingId = Value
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

    ''' <summary>
    ''' Rescheduled is a String, not a Boolean; it starts empty and is stored exactly as assigned,
    ''' with no restriction on the text.
    ''' </summary>
    Private mRescheduled As String

    Public Property Rescheduled() As String
        Get
            Return mRescheduled
        End Get
        Set(ByVal Value As String)
            mRescheduled = Value
        End Set
    End Property

    Private mHearingDate As DateTime

    Public Property HearingDate() As DateTime
        Get
            Return mHearingDate
        End Get
        Set(ByVal Value As DateTime)
            mHearingDate = Value
        End Set
    End Property

    ''' <summary>
    ''' The property is named UpdateRecord, as in Fine, rather than UpdateRecordCode, which the
    ''' other classes in this set use.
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

        ' FieldValues.Load must come after the mapping assignment because it reads
        ' MyBase.FieldMappings.
        MyBase.FieldMappings = HearingMapping.GetMappings()
        FieldValues.Load(MyBase.FieldMappings)

        mHearingId = 0
        mVendorId = String.Empty
        mRescheduled = String.Empty
        ' HearingDate starts at DateTime.MinValue, so comparing with MinValue shows whether a
        ' hearing date has been set.
        mHearingDate = DateTime.MinValue
        mUpdateRecord = String.Empty
        mCreateUserId = String.Empty
        mCreateDate = DateTime.MinValue
        mModifyUserId = String.Empty
        mModifyDate = DateTime.MinValue

    End Sub

    ''' <summary>
    ''' The empty body means Verify never rejects a Hearing, even one with no date or vendor id.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
