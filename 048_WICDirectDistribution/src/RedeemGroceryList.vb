' Holds one grocery-list line while it is being redeemed: participant and benefit identifiers, the
' item and its food category, use dates, and the quantities issued, available and redeemed today
' and before. Apart from its DistributeFoods object, it keeps only values that callers fill
' through plain get/set properties with no checks, so keeping the quantities consistent is up to
' the callers. Construction runs the base constructor and then this class's InitObject, which
' resets every field and creates the DistributeFoods object. Verify adds no checks. Because the
' class is marked serializable, an instance is stored together with its DistributeFoods object.
Imports DRALENIA.BPDS
Imports WIC.Common

''' <summary>
''' Binary serialization needs every field's type to be serializable, including DistributeFoods.
''' </summary>
<Serializable()>
Public Class RedeemGroceryList
    Inherits BusinessObject
#Region "Declarations"
    ''' <summary>
    ''' Holds one distribution item's quantities on a grocery list being redeemed.
    ''' </summary>
    Private mStateWICID As String

    Private mSerialNo As String

    Private mParticipantName As String

    ''' <summary>
    ''' Nothing here ties this date to mLastUseDate, so either one may be the later date, and both
    ''' read Date.MinValue until they are set.
    ''' </summary>
    Private mFirstUseDate As Date

    Private mLastUseDate As Date

    Private mDistributionItemDesc As String

    ''' <summary>
    ''' ItemQuantity and InitialAvailableQuantity are Integer while the other quantities are
    ''' Decimal. Assigning a Decimal to them rounds it, so 2.5 becomes 2 under banker's
    ''' rounding.
    ''' </summary>
    Private mItemQuantity As Integer

    ''' <summary>
    ''' Decimal stores fractional amounts such as 0.5 exactly, so sums of these quantity fields
    ''' carry no binary rounding error.
    ''' </summary>
    Private mDistributedQty As Decimal

    ''' <summary>
    ''' No rule links this value to mDistributedQty or the redemption fields, so a negative value or
    ''' a value above the distributed amount is stored as given.
    ''' </summary>
    Private mAvailableQty As Decimal

    Private mTodayRedemption As Decimal

    Private mPreviousRedemption As Decimal

    Private mBaseFoodCategoryID As String

    Private mDistributionItemId As Integer

    Private mFoodinstrumentId As Integer

    Private mDeliverySystemType As String

    Private mProgramCode As String

    Private mInitialAvailableQuantity As Integer

    Private mDistributeFoods As DistributeFoods

    Private mVendorId As String

    Private mPeerGroupCode As Integer

    Private mStampNumber As String

    ''' <summary>
    ''' This is a Short, not a Boolean, so any value from -32768 to 32767 is accepted, and it starts
    ''' at 0.
    ''' </summary>
    Private mEnablePrintReceipt As Short
#End Region

#Region "Properties"

    Public Property StateWicID() As String
        Get
            Return Me.mStateWICID
        End Get
        Set(ByVal value As String)
            Me.mStateWICID = value
        End Set
    End Property

    Public Property SerialNo() As String
        Get
            Return Me.mSerialNo
        End Get
        Set(ByVal value As String)
            Me.mSerialNo = value
        End Set
    End Property

    Public Property ParticipantName() As String
        Get
            Return Me.mParticipantName
        End Get
        Set(ByVal value As String)
            Me.mParticipantName = value
        End Set
    End Property

    Public Property FirstUseDate() As Date
        Get
            Return Me.mFirstUseDate
        End Get
        Set(ByVal value As Date)
            Me.mFirstUseDate = value
        End Set
    End Property

    Public Property LastUseDate() As Date
        Get
            Return Me.mLastUseDate
        End Get
        Set(ByVal value As Date)
            Me.mLastUseDate = value
        End Set
    End Property

    Public Property DistributionItemDesc() As String
        Get
            Return Me.mDistributionItemDesc
        End Get
        Set(ByVal value As String)
            Me.mDistributionItemDesc = value
        End Set
    End Property

    ''' <summary>
    ''' The setter stores the value unchanged, and zero or negative counts are accepted.
    ''' </summary>
    Public Property ItemQuantity() As Integer
        Get
            Return Me.mItemQuantity
        End Get
        Set(ByVal value As Integer)
            Me.mItemQuantity = value
        End Set
    End Property

    Public Property DistributedQty() As Decimal
        Get
            Return Me.mDistributedQty
        End Get
        Set(ByVal value As Decimal)
            Me.mDistributedQty = value
        End Set
    End Property

    Public Property AvailableQty() As Decimal
        Get
            Return Me.mAvailableQty
        End Get
        Set(ByVal value As Decimal)
            Me.mAvailableQty = value
        End Set
    End Property

    ''' <summary>
    ''' Today's and earlier redemptions are kept apart and never added here, so a total such as 1.5
    ''' + 2 = 3.5 has to be worked out by the caller.
    ''' </summary>
    Public Property TodayRedemption() As Decimal
        Get
            Return Me.mTodayRedemption
        End Get
        Set(ByVal value As Decimal)
            Me.mTodayRedemption = value
        End Set
    End Property

    Public Property PreviousRedemption() As Decimal
        Get
            Return Me.mPreviousRedemption
        End Get
        Set(ByVal value As Decimal)
            Me.mPreviousRedemption = value
        End Set
    End Property

    Public Property BaseFoodCategoryID() As String
        Get
            Return Me.mBaseFoodCategoryID
        End Get
        Set(ByVal value As String)
            Me.mBaseFoodCategoryID = value
        End Set
    End Property

    Public Property DistributionItemID() As Integer
        Get
            Return Me.mDistributionItemId
        End Get
        Set(ByVal value As Integer)
            Me.mDistributionItemId = value
        End Set
    End Property

    ''' <summary>
    ''' For example, a Decimal 1.5 assigned here is stored as 2, and 3.5 as 4, because ties round to
    ''' the even whole number.
    ''' </summary>
    Public Property InitialAvailableQuantity() As Integer
        Get
            Return Me.mInitialAvailableQuantity
        End Get
        Set(ByVal value As Integer)
            Me.mInitialAvailableQuantity = value
        End Set
    End Property

    Public Property FoodinstrumentID() As Integer
        Get
            Return Me.mFoodinstrumentId
        End Get
        Set(ByVal value As Integer)
            Me.mFoodinstrumentId = value
        End Set
    End Property

    Public Property ProgramCode() As String
        Get
            Return Me.mProgramCode
        End Get
        Set(ByVal value As String)
            Me.mProgramCode = value
        End Set
    End Property

    Public Property DeliverySystemType() As String
        Get
            Return Me.mDeliverySystemType
        End Get
        Set(ByVal value As String)
            Me.mDeliverySystemType = value
        End Set
    End Property

    ''' <summary>
    ''' The setter accepts any value, including Nothing, so DistributeFoods stays non-null only
    ''' until a caller assigns it.
    ''' </summary>
    Public Property DistributeFoods() As DistributeFoods
        Get
            Return Me.mDistributeFoods
        End Get
        Set(ByVal value As DistributeFoods)
            Me.mDistributeFoods = value
        End Set
    End Property
    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal value As String)
            mVendorId = value
        End Set
    End Property

    Public Property StampNumber() As String
        Get
            Return mStampNumber
        End Get
        Set(ByVal value As String)
            mStampNumber = value
        End Set
    End Property
    Public Property PeerGroupCode() As Integer
        Get
            Return mPeerGroupCode
        End Get
        Set(ByVal value As Integer)
            mPeerGroupCode = value
        End Set
    End Property
    Public Property EnablePrintReceipt() As Short
        Get
            Return mEnablePrintReceipt
        End Get
        Set(ByVal value As Short)
            mEnablePrintReceipt = value
        End Set
    End Property
#End Region

#Region "Methods"

    Public Sub New()
        ' The base constructor finishes before InitObject runs, so the defaults below are set
        ' after all base construction is done.
        MyBase.New()
        ' MyClass binds to this class's override of InitObject, so these defaults apply on
        ' construction.
        MyClass.InitObject()
    End Sub

    ''' <summary>
    ''' Nothing gives 0 for numbers, Date.MinValue for the dates and null for the strings, so
    ''' the string properties return Nothing, not "", until they are set.
    ''' </summary>
    Protected Overrides Sub InitObject()

        ' Calling InitObject again on an object in use clears every value and puts in a new
        ' DistributeFoods object, which drops whatever the old one held.
        mStateWICID = Nothing
        mSerialNo = Nothing
        mParticipantName = Nothing
        mFirstUseDate = Nothing
        mLastUseDate = Nothing
        mDistributionItemDesc = Nothing
        mItemQuantity = Nothing
        mDistributedQty = Nothing
        mAvailableQty = Nothing
        mTodayRedemption = Nothing
        mPreviousRedemption = Nothing
        mBaseFoodCategoryID = Nothing
        mDistributionItemId = Nothing
        mFoodinstrumentId = Nothing
        mProgramCode = Nothing
        mDeliverySystemType = Nothing
        mInitialAvailableQuantity = Nothing
        ' This is the only field given an instance, so DistributeFoods is non-null after
        ' construction and is not shared between objects.
        mDistributeFoods = New DistributeFoods
        mStampNumber = Nothing
        mPeerGroupCode = Nothing
        mVendorId = Nothing
        mEnablePrintReceipt = Nothing

    End Sub

    ''' <summary>
    ''' Performs no checks.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
