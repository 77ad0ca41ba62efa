' Holds one redemption record as a business object whose properties are plain get and set wrappers
' over private fields, with no checks in any setter. The constructor calls InitObject, which first
' assigns FieldMappings from FoodInstrumentItemRedeemedMapping, then loads FieldValues from those
' mappings, and finally sets every field to zero, an empty string or Nothing, so a new instance
' starts blank.
Imports WIC.DirectDistribution.Mapping
Imports WIC.Common.BaseTypes
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Public Class FoodInstrumentItemRedeemed
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Data "

    ''' <summary>
    ''' Stays 0 on a new instance until a caller sets it.
    ''' </summary>
    Private mRedeemedItemID As Integer
    Private mFoodInstrumentID As Integer
    Private mDistributionItemID As Integer
    ''' <summary>
    ''' Decimal, like mUPCPackageSizeUnits, while the two amount fields below are Double, so moving
    ''' values between them needs a conversion.
    ''' </summary>
    Private mRedeemedQuantity As Decimal
    Private mUPCCD As String
    Private mUPCPackageSizeUnits As Decimal
    Private mCardNumber As String
    ''' <summary>
    ''' InitObject sets this and the other DateTime fields to Nothing, which for a DateTime means
    ''' DateTime.MinValue rather than a null, so an unset date reads as that value.
    ''' </summary>
    Private mPurchaseDate As DateTime
    ''' <summary>
    ''' Double amounts are binary floating point and can carry rounding that the Decimal quantity
    ''' fields do not.
    ''' </summary>
    Private mPaidAmount As Double
    Private mClaimAmount As Double
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime
    Private mInventoryLocationID As Integer

#End Region

#Region " Accessors "

    '========================================================================
    ' Accesor for Redeemed Item ID
    '========================================================================
    Public Property RedeemedItemID() As Integer
        Get
            Return mRedeemedItemID
        End Get
        Set(ByVal Value As Integer)
            mRedeemedItemID = Value
        End Set
    End Property


    '========================================================================
    ' Accesor for Food Istrument ID
    '========================================================================
    Public Property FoodInstrumentID() As Integer
        Get
            Return mFoodInstrumentID
        End Get
        Set(ByVal Value As Integer)
            mFoodInstrumentID = Value
        End Set
    End Property


    '========================================================================
    ' Accesor for Dist Item ID
    '========================================================================
    Public Property DistributionItemID() As Integer
        Get
            Return mDistributionItemID
        End Get
        Set(ByVal Value As Integer)
            mDistributionItemID = Value
        End Set
    End Property


    '========================================================================
    ' Accesor for Redeemed Quantity
    '========================================================================
    Public Property RedeemedQuantity() As Decimal
        Get
            ' Returned unchanged as a Decimal; code that works in Double, as
            ' FoodInstrumentBalance.UpdateRedeemedQty does, must convert.
            Return mRedeemedQuantity
        End Get
        Set(ByVal Value As Decimal)
            mRedeemedQuantity = Value
        End Set
    End Property


    '========================================================================
    ' Accesor for UPC
    '========================================================================
    Public Property UPCCD() As String
        Get
            Return mUPCCD
        End Get
        Set(ByVal Value As String)
            mUPCCD = Value
        End Set
    End Property


    '========================================================================
    ' Accesor for UPC Package Size Units
    '========================================================================
    Public Property UPCPackageSizeUnits() As Decimal
        Get
            Return mUPCPackageSizeUnits
        End Get
        Set(ByVal Value As Decimal)
            mUPCPackageSizeUnits = Value
        End Set
    End Property


    '========================================================================
    ' Accesor for Card Number
    '========================================================================
    Public Property CardNumber() As String
        Get
            Return mCardNumber
        End Get
        Set(ByVal Value As String)
            mCardNumber = Value
        End Set
    End Property


    '========================================================================
    ' Accesor for Purchase Date
    '========================================================================
    Public Property PurchaseDate() As DateTime
        Get
            ' Reads DateTime.MinValue on a new instance until a date is set.
            Return mPurchaseDate
        End Get
        Set(ByVal Value As DateTime)
            mPurchaseDate = Value
        End Set
    End Property


    '========================================================================
    ' Accesor for Paid Amount
    '========================================================================
    Public Property PaidAmount() As Double
        Get
            Return mPaidAmount
        End Get
        Set(ByVal Value As Double)
            mPaidAmount = Value
        End Set
    End Property


    '========================================================================
    ' Accesor for Claim Amount
    '========================================================================
    Public Property ClaimAmount() As Double
        Get
            Return mClaimAmount
        End Get
        Set(ByVal Value As Double)
            mClaimAmount = Value
        End Set
    End Property

    '========================================================================
    ' Accesor for Create UserId
    '========================================================================
    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property


    '========================================================================
    ' Accesor for Create Date
    '========================================================================
    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
            mCreateDate = Value
        End Set
    End Property


    '========================================================================
    ' Accesor for Modify UserId
    '========================================================================
    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property


    '========================================================================
    ' Accesor for Modify Date
    '========================================================================
    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property


    '========================================================================
    ' Accesor for Inventory Location ID
    '========================================================================
    Public Property InventoryLocationID() As Integer
        Get
            Return mInventoryLocationID
        End Get
        Set(ByVal Value As Integer)
            mInventoryLocationID = Value
        End Set
    End Property
#End Region

#Region " New "

    ''' <summary>
    ''' Calling InitObject here means every property reads its blank value right after construction.
    ''' </summary>
    Public Sub New()
        'InitObect sets initial values
        InitObject()
    End Sub

#End Region

#Region " InitObject "

    ''' <summary>
    ''' FieldValues.Load is given Me.FieldMappings, so the mapping assignment has to come before it.
    ''' </summary>
    Protected Overrides Sub InitObject()

        'Set the mapping collection
        Me.FieldMappings = FoodInstrumentItemRedeemedMapping.GetMappings

        'This Regions code sets the inital (blank) value 
        'of the object.  This allows checks against change.
#Region "FieldValues.Load"

        FieldValues.Load(Me.FieldMappings)

#End Region

#Region "Private Data"

        ' These resets run after FieldValues.Load and touch only the private fields.
        mRedeemedItemID = 0
        mFoodInstrumentID = 0
        mDistributionItemID = 0
        mRedeemedQuantity = 0
        mUPCCD = String.Empty
        mUPCPackageSizeUnits = 0
        mCardNumber = String.Empty
        mPurchaseDate = Nothing
        mPaidAmount = 0
        mClaimAmount = 0
        mCreateUserId = String.Empty
        mCreateDate = Nothing
        mModifyUserId = String.Empty
        mModifyDate = Nothing
        mInventoryLocationID = 0
#End Region

    End Sub

#End Region

#Region " Verify "

    Public Overrides Sub Verify()

    End Sub


#End Region

End Class
