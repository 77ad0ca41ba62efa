' Holds one food instrument's history: its ids, serial number, reprint and direct-ship flags,
' paid, void, lost, stolen and expiration data, and who created or voided it. FormattedDescription
' turns this into a one-line summary for display; the summary is built on first read and then
' cached. Construction runs InitObject, which loads the field mappings and sets each field to its
' unset value. DateTime.MinValue is the marker the summary treats as "no date".
Imports System.Text
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.Validation
Imports WIC.FoodInstruments.Mapping

Public Class FIHistoryItem
    Inherits BusinessObject


#Region " class variables... exposed as public properties "
    Private mFoodInstrumentID As Integer
    Private mFoodInstrumentSetID As Integer
    Private mStateWicID As String
    Private mSerialNumber As String
    Private mReprint As Boolean
    Private mPaidDate As DateTime
    Private mPaidAmt As Decimal
    ''' <summary>
    ''' For VoidDate, LostDate and StolenDate, DateTime.MinValue means "not set".
    ''' FormattedDescription adds a segment only for dates that differ from it.
    ''' </summary>
    Private mVoidDate As DateTime
    Private mLostDate As DateTime
    Private mStolenDate As DateTime
    Private mStaffIDVoidStolen As String
    Private mVoidReason As String
    ''' <summary>
    ''' The reprint and direct-ship flags each add a fixed marker to the summary when True.
    ''' </summary>
    Private mDirectShip As Boolean
    Private mHasShoppingList As Boolean
    ''' <summary>
    ''' Cache for FormattedDescription. An empty string means the summary has not been built yet.
    ''' </summary>
    Private mFormattedDescription As String
    Private mESignatureData As String
    Private mExpirationDate As DateTime
    Private mCreateUserID As String


#End Region

#Region " public properties "
    Public Property FoodInstrumentID() As Integer
        Get
            Return mFoodInstrumentID
        End Get
        Set(ByVal Value As Integer)
            mFoodInstrumentID = Value
        End Set
    End Property

    Public Property FoodInstrumentSetID() As Integer
        Get
            Return mFoodInstrumentSetID
        End Get
        Set(ByVal Value As Integer)
            mFoodInstrumentSetID = Value
        End Set
    End Property

    Public Property StateWicID() As String
        Get
            Return mStateWicID
        End Get
        Set(ByVal Value As String)
            mStateWicID = Value
        End Set
    End Property

    Public Property SerialNumber() As String
        Get
            Return mSerialNumber
        End Get
        Set(ByVal Value As String)
            mSerialNumber = Value
        End Set
    End Property

    Public Property Reprint() As Boolean
        Get
            Return mReprint
        End Get
        Set(ByVal Value As Boolean)
            mReprint = Value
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

    Public Property PaidAmt() As Decimal
        Get
            Return mPaidAmt
        End Get
        Set(ByVal Value As Decimal)
            mPaidAmt = Value
        End Set
    End Property

    Public Property VoidDate() As DateTime
        Get
            Return mVoidDate
        End Get
        Set(ByVal Value As DateTime)
            mVoidDate = Value
        End Set
    End Property

    Public Property LostDate() As DateTime
        Get
            Return mLostDate
        End Get
        Set(ByVal Value As DateTime)
            mLostDate = Value
        End Set
    End Property

    Public Property StolenDate() As DateTime
        Get
            Return mStolenDate
        End Get
        Set(ByVal Value As DateTime)
            mStolenDate = Value
        End Set
    End Property

    Public Property StaffIDVoidStolen() As String
        Get
            Return mStaffIDVoidStolen
        End Get
        Set(ByVal Value As String)
            mStaffIDVoidStolen = Value
        End Set
    End Property

    Public Property VoidReason() As String
        Get
            Return mVoidReason
        End Get
        Set(ByVal Value As String)
            mVoidReason = Value
        End Set
    End Property

    Public Property DirectShip() As Boolean
        Get
            Return mDirectShip
        End Get
        Set(ByVal Value As Boolean)
            mDirectShip = Value
        End Set
    End Property

    Public Property HasShoppingList() As Boolean
        Get
            Return mHasShoppingList
        End Get
        Set(ByVal Value As Boolean)
            mHasShoppingList = Value
        End Set
    End Property

    Public Property ESignatureData() As String
        Get
            Return mESignatureData
        End Get
        Set(ByVal value As String)
            mESignatureData = value
        End Set
    End Property

    Public Property ExpirationDate() As DateTime
        Get
            Return mExpirationDate
        End Get
        Set(ByVal value As DateTime)
            mExpirationDate = value
        End Set
    End Property

    Public Property CreateUserID() As String
        Get
            Return mCreateUserID
        End Get
        Set(ByVal value As String)
            mCreateUserID = value
        End Set
    End Property

    ''' <summary>
    ''' This property is read-only. The text can only be influenced through the underlying fields,
    ''' and only before the first read.
    ''' </summary>
    Public ReadOnly Property FormattedDescription() As String
        Get
            ' The summary is built only while the cache is empty. Once it is set, later changes to
            ' the serial number, flags or dates are not reflected. If every part is empty, the
            ' result is empty and is rebuilt on each read.
            If mFormattedDescription.Length = 0 Then
                Dim formatted As StringBuilder = New StringBuilder
                ' Segments follow the serial number in a fixed order: Reprint, VOIDED, Marked
                ' Lost, Marked Stolen, Direct Shipped. Each is prefixed with two spaces, a bar and
                ' two spaces. For example, serial "A123" with Reprint and DirectShip set gives
                ' "A123  |  Reprint  |  Direct Shipped".
                formatted.Append(mSerialNumber)
                If mReprint Then
                    formatted.Append("  |  Reprint")
                End If
                If mVoidDate <> DateTime.MinValue Then
                    ' Dates use the MM/dd/yyyy pattern, in which "/" becomes the current culture's
                    ' date separator.
                    formatted.Append("  |  VOIDED " & mVoidDate.ToString("MM/dd/yyyy"))
                End If
                If mLostDate <> DateTime.MinValue Then
                    formatted.Append("  |  Marked Lost " & mLostDate.ToString("MM/dd/yyyy"))
                End If
                If mStolenDate <> DateTime.MinValue Then
                    formatted.Append("  |  Marked Stolen " & mStolenDate.ToString("MM/dd/yyyy"))
                End If
                If mDirectShip Then
                    formatted.Append("  |  Direct Shipped")
                End If
                mFormattedDescription = formatted.ToString()
            End If
            Return mFormattedDescription
        End Get
    End Property

#End Region

#Region " public methods "
    Public Sub New()
        Call InitObject()
    End Sub

    ''' <summary>
    ''' The mappings are loaded before the reset. The cache must start empty here, or
    ''' FormattedDescription would never build its text.
    ''' </summary>
    Protected Overrides Sub InitObject()
        fieldMappings = FIHistoryItemMapping.GetMappings
        FieldValues.Load(fieldMappings)

        ' Assigning Nothing to the Integer and Decimal fields gives 0.
        mFoodInstrumentID = Nothing
        mFoodInstrumentSetID = Nothing
        mStateWicID = ""
        mSerialNumber = ""
        mReprint = False
        mPaidDate = DateTime.MinValue
        mPaidAmt = Nothing
        mVoidDate = DateTime.MinValue
        mLostDate = DateTime.MinValue
        mStolenDate = DateTime.MinValue
        mStaffIDVoidStolen = ""
        mVoidReason = ""
        mDirectShip = False
        mHasShoppingList = False
        mFormattedDescription = ""
        mESignatureData = ""
        mExpirationDate = DateTime.MinValue
        mCreateUserID = ""
    End Sub
#End Region

#Region " business rules and validations "
    ''' <summary>
    ''' Performs no checks, so every instance passes.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
