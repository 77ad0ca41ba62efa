' A business object for one purchase size of a food item: how much one package holds (Quantity),
' its links to distribution items, and audit fields. The constructor runs InitObject, which loads
' field mappings from ItemPurchaseSizeMapping and resets the stored fields. Verify rebuilds
' BrokenRules with one error for each of FoodItemId, DistributionItemId and Quantity that is zero.
' RequiredUnits and WorkingQuantity are working values that the ItemPurchaseSizes collection
' writes while it splits an amount across sizes.
Imports DRALENIA.BPDS
Imports WIC.FoodInstruments.Mapping
Imports WIC.Common

Public Class ItemPurchaseSize
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Private Variables"
    Private mItemPurchaseSizeId As Integer
    Private mFoodItemId As Integer
    Private mDistributionItemId As Integer
    Private mQuantity As Decimal
    Private mLinkageType As String
    Private mLinkedDistributionItemId As Integer
    Private mConversionFactor As Decimal
    ''' <summary>
    ''' The number of packages of this size chosen by ItemPurchaseSizes. That collection uses -99
    ''' while a size is undecided, and it may store a fraction when it does not round.
    ''' </summary>
    Private mRequiredUnits As Decimal
    ''' <summary>
    ''' The amount still to place when this size was reached. ItemPurchaseSizes saves it here so it
    ''' can restart from this size when it backtracks.
    ''' </summary>
    Private mWorkingQuantity As Integer
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    ''' <summary>
    ''' Supplies the message text for the rules added in Verify.
    ''' </summary>
    Private mResourceManager As New ResourceManager()
#End Region

#Region "Property Procedures"
    Public Property ItemPurchaseSizeId() As Integer
        Get
            Return mItemPurchaseSizeId
        End Get
        Set(ByVal Value As Integer)
            mItemPurchaseSizeId = Value
        End Set
    End Property

    Public Property FoodItemId() As Integer
        Get
            Return mFoodItemId
        End Get
        Set(ByVal Value As Integer)
            mFoodItemId = Value
        End Set
    End Property

    Public Property DistributionItemId() As Integer
        Get
            Return mDistributionItemId
        End Get
        Set(ByVal Value As Integer)
            mDistributionItemId = Value
        End Set
    End Property

    Public Property Quantity() As Decimal
        Get
            Return mQuantity
        End Get
        Set(ByVal Value As Decimal)
            mQuantity = Value
        End Set
    End Property

    Public Property LinkageType() As String
        Get
            Return mLinkageType
        End Get
        Set(ByVal Value As String)
            mLinkageType = Value
        End Set
    End Property

    Public Property LinkedDistributionItemId() As Integer
        Get
            Return mLinkedDistributionItemId
        End Get
        Set(ByVal Value As Integer)
            mLinkedDistributionItemId = Value
        End Set
    End Property

    Public Property ConversionFactor() As Decimal
        Get
            Return mConversionFactor
        End Get
        Set(ByVal Value As Decimal)
            mConversionFactor = Value
        End Set
    End Property

    Public Property RequiredUnits() As Decimal
        Get
            Return mRequiredUnits
        End Get
        Set(ByVal Value As Decimal)
            mRequiredUnits = Value
        End Set
    End Property

    Public Property WorkingQuantity() As Integer
        Get
            Return mWorkingQuantity
        End Get
        Set(ByVal Value As Integer)
            mWorkingQuantity = Value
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

    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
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

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property

#End Region


#Region " Construction and Initialization Code "
    Public Sub New()
        MyBase.new()
        ' InitObject is called explicitly, so the mappings and field resets are in place once
        ' construction ends.
        Me.InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        Me.FieldMappings = ItemPurchaseSizeMapping.GetMappings()
        Me.FieldValues.Load(Me.FieldMappings)


        ' RequiredUnits and WorkingQuantity are not reset here and keep their current values,
        ' which are zero for a new object.
        mItemPurchaseSizeId = 0
        mFoodItemId = 0
        mDistributionItemId = 0
        mQuantity = 0
        mLinkageType = ""
        mLinkedDistributionItemId = 0
        mConversionFactor = 0
        mCreateUserId = ""
        mCreateDate = Date.MinValue
        mModifyUserId = ""
        mModifyDate = Date.MinValue
    End Sub
#End Region

#Region " Methods "
    Public Overrides Sub Verify()
        ' Clearing first means each call reports only the current failures, not ones left from
        ' earlier calls.
        Me.BrokenRules.Clear()

        'Set rules and check to make sure that everything required is here.
        If Me.FoodItemId = 0 Then
            ' The message comes from resource 10032D, with its {Control Label} placeholder
            ' replaced by the property name.
            Me.BrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, Me.mResourceManager.GetString(10032D).Replace("{Control Label}", "FoodItemId"), "", ""))
        End If

        If Me.DistributionItemId = 0 Then
            Me.BrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, Me.mResourceManager.GetString(10032D).Replace("{Control Label}", "DistributionItemId"), "", ""))
        End If

        ' Only zero is rejected, so a negative Quantity passes this check.
        If Me.Quantity = 0 Then
            Me.BrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, Me.mResourceManager.GetString(10032D).Replace("{Control Label}", "Quantity"), "", ""))
        End If

    End Sub


#End Region

End Class
