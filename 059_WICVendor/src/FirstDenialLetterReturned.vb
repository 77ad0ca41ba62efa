' Holds a record of a returned first letter for a vendor. It stores an id, the return date and
' reason code, the date a second letter was sent, an update record code and create and modify
' audit stamps. InitObject attaches FirstDenialLetterReturnedMapping to the base, loads it into
' FieldValues and blanks every field, using DateTime.MinValue for each date. The constructor body
' is empty and does not call InitObject itself, and Verify adds no checks.
Imports DRALENIA.BPDS
Imports WIC.Vendor.Mapping

Public Class FirstDenialLetterReturned

    Inherits BusinessObject

#Region " Accessors "

    Private mFirstDenialLetterId As Integer

    Public Property FirstDenialLetterId() As Integer
        Get
            Return mFirstDenialLetterId
        End Get
        Set(ByVal Value As Integer)
            mFirstDenialLetterId = Value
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
    ''' FirstLetterReturnedDate and SecondLetterSentDate are independent; no setter checks how one
    ''' date relates to the other.
    ''' </summary>
    Private mFirstLetterReturnedDate As DateTime

    Public Property FirstLetterReturnedDate() As DateTime
        Get
            Return mFirstLetterReturnedDate
        End Get
        Set(ByVal Value As DateTime)
            mFirstLetterReturnedDate = Value
        End Set
    End Property

    ''' <summary>
    ''' The reason code is stored exactly as assigned, with no trimming.
    ''' </summary>
    Private mFirstLetterReturnedReasonCode As String
    Public Property FirstLetterReturnedReasonCode() As String
        Get
            Return mFirstLetterReturnedReasonCode
        End Get
        Set(ByVal value As String)
            mFirstLetterReturnedReasonCode = value
        End Set
    End Property

    Private mSecondLetterSentDate As DateTime

    Public Property SecondLetterSentDate() As DateTime
        Get
            Return mSecondLetterSentDate
        End Get
        Set(ByVal Value As DateTime)
            mSecondLetterSentDate = Value
        End Set
    End Property

    Private mUpdateRecordCode As String

    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal Value As String)
            mUpdateRecordCode = Value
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

#Region " Construction "

    ''' <summary>
    ''' This body calls nothing; the empty-string and MinValue defaults come only from InitObject
    ''' below.
    ''' </summary>
    Public Sub New()

    End Sub

    Protected Overrides Sub InitObject()

        ' The mappings are assigned before FieldValues.Load because Load reads
        ' MyBase.FieldMappings.
        MyBase.FieldMappings = FirstDenialLetterReturnedMapping.GetMappings()
        FieldValues.Load(MyBase.FieldMappings)

        mFirstDenialLetterId = 0
        mVendorId = ""
        mFirstLetterReturnedDate = DateTime.MinValue
        mFirstLetterReturnedReasonCode = ""
        ' Both letter dates start at DateTime.MinValue, so comparing with MinValue shows whether a
        ' second letter has been recorded.
        mSecondLetterSentDate = DateTime.MinValue
        mUpdateRecordCode = ""
        mCreateUserId = ""
        mCreateDate = DateTime.MinValue
        mModifyUserId = ""
        mModifyDate = DateTime.MinValue

    End Sub

#End Region

#Region " Methods "

    ''' <summary>
    ''' The empty body means Verify accepts any record, whether or not its dates or reason code are
    ''' filled in.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
