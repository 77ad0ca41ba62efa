Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.Util
Imports WIC.DirectDistribution.Mapping

''' <summary>
''' One line item of a distribution transaction, linked to it by DirectDistributionTransID. Its
''' field layout comes from DirectDistributionTransItemMapping, and the properties store values
''' without checks.
''' </summary>
Public Class DirectDistributionTransItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Constructor"
    Public Sub New()

        ' InitObject runs from the constructor, so every new line item has its mappings loaded
        ' and every field at its default before use.
        Call InitObject()

    End Sub
#End Region

#Region "Initialize Object"
    Protected Overrides Sub InitObject()

        ' Assigning the mappings must come before the next line, since FieldValues is loaded
        ' from MyBase.FieldMappings.
        MyBase.FieldMappings = DirectDistributionTransItemMapping.GetMappings()
        FieldValues.Load(MyBase.FieldMappings)
        ' All key and count fields start at 0. The remarks mark them required, so 0 stands for
        ' a value that has not been set yet.
        mDirectDistributionTransID = 0
        mLineItemSeq = 0
        mFoodInstrumentID = 0
        mDistributionItemID = 0
        mInventoryID = 0
        mInventoryQty = 0
        ' For a Decimal, Nothing is 0D. ShelfPrice and TotalWICEquivalentUnitsRDMD therefore
        ' start at 0 like the integer fields, and a fresh item reads price 0 and 0 units
        ' rather than an empty value.
        mShelfPrice = Nothing
        mTotalWICEquivalentUnitsRDMD = Nothing
        mCreateUserId = String.Empty
        ' DateTime.MinValue equals New DateTime, which the remarks on the audit dates rule
        ' out. Both dates need a real value before the record meets those rules.
        mCreateDate = DateTime.MinValue
        mModifyUserId = String.Empty
        mModifyDate = DateTime.MinValue

    End Sub
#End Region

#Region "Properties"
    Private mDirectDistributionTransID As Int32

    ''' <value>
    ''' Set Direct Distribution Trans ID
    ''' </value>
    ''' <returns>
    ''' Returns Direct Distribution Trans ID
    ''' </returns>
    ''' <remarks>
    ''' Property Validations
    '''		<para>	
    '''		<list type="bullet">    
    '''		<item>Required</item>
    '''		<item>Cannot be Null</item> 
    ''' </remarks>
    Public Property DirectDistributionTransID() As Int32
        Get
            Return mDirectDistributionTransID
        End Get
        Set(ByVal Value As Int32)
            mDirectDistributionTransID = Value
        End Set
    End Property

    ''' <summary>
    ''' The field is declared Int32 and the property Integer. In Visual Basic these are the same
    ''' type, so no conversion takes place.
    ''' </summary>
    Private mLineItemSeq As Int32
    ''' <value>
    ''' Set LineItemSeq
    ''' </value>
    ''' <returns>
    ''' Return LineItemSeq
    ''' </returns>
    ''' <remarks>
    ''' Property Validations
    '''		<para>	
    '''		<list type="bullet">    
    '''		<item>Required</item>
    '''		<item>Cannot be Null</item>
    ''' </remarks>
    Public Property LineItemSeq() As Integer
        Get
            Return mLineItemSeq
        End Get
        Set(ByVal Value As Integer)
            mLineItemSeq = Value
        End Set
    End Property


    Private mDistributionItemID As Int32

    ''' <value>
    ''' Set DistributionItemID
    ''' </value>
    ''' <returns>
    ''' Return DistributionItemID
    ''' </returns>
    ''' <remarks>
    ''' Property Validations
    '''		<para>	
    '''		<list type="bullet">
    '''		<item>Required</item>    
    ''' </remarks>
    Public Property DistributionItemID() As Int32
        Get
            Return mDistributionItemID
        End Get
        Set(ByVal Value As Int32)
            mDistributionItemID = Value
        End Set
    End Property

    Private mFoodInstrumentID As Integer
    ''' <value>
    ''' Set FoodInstrumentID
    ''' </value>
    ''' <returns>
    ''' Return FoodInstrumentID
    ''' </returns>
    ''' <remarks>
    ''' Property Validations
    '''		<para>	
    '''		<list type="bullet">
    '''		<item>Required</item>    
    ''' </remarks>
    Public Property FoodInstrumentID() As Integer
        Get
            Return mFoodInstrumentID
        End Get
        Set(ByVal Value As Integer)
            mFoodInstrumentID = Value
        End Set
    End Property

    Private mInventoryID As Int32

    ''' <value>
    ''' Set InventoryID
    ''' </value>
    ''' <returns>
    ''' Return InventoryID
    ''' </returns>
    ''' <remarks>
    ''' Property Validations
    '''		<para>	
    '''		<list type="bullet">
    '''		<item>Required</item>    
    '''		<item>Cannot be Null</item> 
    ''' </remarks>
    Public Property InventoryID() As Int32
        Get
            Return mInventoryID
        End Get
        Set(ByVal Value As Int32)
            mInventoryID = Value
        End Set
    End Property


    ''' <summary>
    ''' The setter accepts any Int32, including zero and negative values.
    ''' </summary>
    Private mInventoryQty As Int32

    ''' <value>
    ''' Set InventoryQty
    ''' </value>
    ''' <returns>
    ''' Return Quantity
    ''' </returns>
    ''' <remarks>
    ''' Property Validations
    '''		<para>	
    '''		<list type="bullet">
    '''		<item>Required</item>    
    '''		<item>Cannot be Null</item> 
    ''' </remarks>
    Public Property InventoryQty() As Int32
        Get
            Return mInventoryQty
        End Get
        Set(ByVal Value As Int32)
            mInventoryQty = Value
        End Set
    End Property


    ''' <summary>
    ''' Decimal keeps base-10 amounts exact. A shelf price of 3.49 is stored as exactly 3.49
    ''' with no binary rounding, so summed line prices do not drift.
    ''' </summary>
    Private mShelfPrice As Decimal
    ''' <value>
    ''' Set ShelfPrice
    ''' </value>
    ''' <returns>
    ''' Return ShelfPrice
    ''' </returns>
    ''' <remarks>
    ''' Property Validations
    '''		<para>	
    '''		<list type="bullet">
    '''		<item>Required</item>    
    '''		<item>Cannot be Null</item> </list>
    ''' </remarks>
    Public Property ShelfPrice() As Decimal
        Get
            Return mShelfPrice
        End Get
        Set(ByVal Value As Decimal)
            mShelfPrice = Value
        End Set
    End Property


    ''' <summary>
    ''' This is also a Decimal, so a fractional total such as 1.5 units stays exact.
    ''' </summary>
    Private mTotalWICEquivalentUnitsRDMD As Decimal
    ''' <value>
    ''' Set TotalWICEquivalentUnitsRDMD
    ''' </value>
    ''' <returns>
    ''' Return TotalWICEquivalentUnitsRDMD
    ''' </returns>
    ''' <remarks>
    ''' Property Validations
    '''		<para>	
    '''		<list type="bullet">
    '''		<item>Required</item>    
    '''		<item>Cannot be Null</item> 
    ''' </remarks>
    Public Property TotalWICEquivalentUnitsRDMD() As Decimal
        Get
            Return mTotalWICEquivalentUnitsRDMD
        End Get
        Set(ByVal Value As Decimal)
            mTotalWICEquivalentUnitsRDMD = Value
        End Set
    End Property

    Private mCreateUserId As String

    ''' <value>
    ''' Set Create User Id
    ''' </value>
    ''' <returns>
    ''' Returns Create User Id
    ''' </returns>
    ''' <remarks>
    ''' Property Validations
    '''		<para>	
    '''		<list type="bullet">    
    '''		<item>Cannot be longer than Maximum Length of 30</item> 
    ''' </remarks>
    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    Private mCreateDate As Date

    ''' <value>
    ''' Set Create Date
    ''' </value>
    ''' <returns>
    ''' Returns Create Date
    ''' </returns>
    ''' <remarks>
    ''' Property Validations
    '''		<para>	
    '''		<list type="bullet">    
    '''		<item>Cannot be String.Empty, null, or New DateTime</item> 
    ''' </remarks>
    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set
    End Property

    Private mModifyUserId As String

    ''' <value>
    ''' Set Modify User Id
    ''' </value>
    ''' <returns>
    ''' Returns Modify User Id
    ''' </returns>
    ''' <remarks>
    ''' Property Validations
    '''		<para>	
    '''		<list type="bullet">    
    '''		<item>Cannot be longer than Maximum Length of 30</item> 
    ''' </remarks>
    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property

    Private mModifyDate As Date

    ''' <value>
    ''' Set Modify Date
    ''' </value>
    ''' <returns>
    ''' Returns Modify Date
    ''' </returns>
    ''' <remarks>
    ''' Property Validations
    '''		<para>	
    '''		<list type="bullet">    
    '''		<item>Cannot be String.Empty, null, or New DateTime</item> 
    ''' </remarks>
    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property

#End Region

#Region "Verify"
    Public Overrides Sub Verify()
    End Sub
#End Region
End Class
