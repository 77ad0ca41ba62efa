' Business object for a file's trailer: a record identifier, detail and subtotal record counts,
' presentment, paid and rejected totals with their counts, and a paid date. The constructor calls
' the base constructor and then InitObject, which zeroes every count and total and sets PaidDate
' to DateTime.MinValue. Unlike the other business objects here that set mappings in InitObject, it
' assigns no field mappings and loads no FieldValues.
Option Explicit On 

Imports DRALENIA.BPDS.BusinessObject

Public Class FileTrailer
    Inherits DRALENIA.BPDS.BusinessObject
    ''' <summary>
    ''' Not reset by InitObject, so RecordId stays Nothing until assigned.
    ''' </summary>
    Private mRecordId As String
    Private mDetailRecCount As Int32
    Private mSubtotalRecCount As Int32
    Private mPresentmentTotal As Decimal
    Private mPaidTotal As Decimal
    Private mPaidCount As Int32
    Private mRejectedTotal As Decimal
    Private mRejectedCount As Int32
    Private mPaidDate As DateTime

    Public Property RecordId() As String
        Get
            Return mRecordId
        End Get
        Set(ByVal Value As String)
            mRecordId = Value
        End Set
    End Property
    Public Property DetailRecCount() As Int32
        Get
            Return mDetailRecCount
        End Get
        Set(ByVal Value As Int32)
            mDetailRecCount = Value
        End Set
    End Property
    Public Property SubtotalRecCount() As Int32
        Get
            Return mSubtotalRecCount
        End Get
        Set(ByVal Value As Int32)
            mSubtotalRecCount = Value
        End Set
    End Property
    Public Property PresentmentTotal() As Decimal
        Get
            Return mPresentmentTotal
        End Get
        Set(ByVal Value As Decimal)
            mPresentmentTotal = Value
        End Set
    End Property
    Public Property PaidTotal() As Decimal
        Get
            Return mPaidTotal
        End Get
        Set(ByVal Value As Decimal)
            mPaidTotal = Value
        End Set
    End Property
    Public Property PaidCount() As Int32
        Get
            Return mPaidCount
        End Get
        Set(ByVal Value As Int32)
            mPaidCount = Value
        End Set
    End Property
    Public Property RejectedTotal() As Decimal
        Get
            Return mRejectedTotal
        End Get
        Set(ByVal Value As Decimal)
            mRejectedTotal = Value
        End Set
    End Property
    Public Property RejectedCount() As Int32
        Get
            Return mRejectedCount
        End Get
        Set(ByVal Value As Int32)
            mRejectedCount = Value
        End Set
    End Property
    Public Property PaidDate() As DateTime
        Get
            Return mPaidDate
        End Get
        Set(ByVal Value As DateTime)
            mPaidDate = Value
        End Set
    End Property
    Public Sub New()
        MyBase.New()
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        mDetailRecCount = 0
        mSubtotalRecCount = 0
        ' The Double literal 0.0 converts to Decimal zero here and in the other total fields.
        mPresentmentTotal = 0.0
        mPaidTotal = 0.0
        mPaidCount = 0
        mRejectedTotal = 0.0
        mRejectedCount = 0
        mPaidDate = DateTime.MinValue
    End Sub

    ''' <summary>
    ''' Performs no validation; the totals are not checked against their counts.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub
End Class
