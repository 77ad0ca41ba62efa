' Record linking a prescription type id to a food item id and a quantity, with audit stamps. Its
' constructor runs InitObject to load the mappings and zero or blank every field. Verify adds no
' rules.
Imports DRALENIA.BPDS

Public Class FoodPrescriptionTypeItem
    Inherits BusinessObject

#Region "Table field declarations"

    Dim mFoodPrescriptionTypeId As Integer
    Dim mFoodItemId As Integer
    Dim mQuantity As Decimal
    Dim mCreateUserId As String
    Dim mModifyUserId As String
    Dim mCreateDate As Date
    Dim mModifyDate As Date

#End Region

#Region "Properties"

    Public Property FoodPrescriptionTypeId() As Integer
        Get
            Return mFoodPrescriptionTypeId
        End Get
        Set(ByVal value As Integer)
            mFoodPrescriptionTypeId = value
        End Set
    End Property

    Public Property FoodItemId() As Integer
        Get
            Return mFoodItemId
        End Get
        Set(ByVal value As Integer)
            mFoodItemId = value
        End Set
    End Property

    ''' <summary>
    ''' Stored exactly as assigned; unlike FoodPrescriptionItem.ItemQuantity, no FloorCent step is
    ''' applied.
    ''' </summary>
    Public Property Quantity() As Decimal
        Get
            Return mQuantity
        End Get
        Set(ByVal value As Decimal)
            mQuantity = value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal value As String)
            mCreateUserId = value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal value As String)
            mModifyUserId = value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal value As Date)
            mCreateDate = value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal value As Date)
            mModifyDate = value
        End Set
    End Property

#End Region

#Region "Methods"

    Public Sub New()

        InitObject()

    End Sub

    ''' <summary>
    ''' After the mappings load, both ids are set to 0 and the quantity to a zero Decimal, so a new
    ''' instance has no type or food assigned.
    ''' </summary>
    Protected Overrides Sub InitObject()

        'Set the field mappings
        Me.FieldMappings = Mapping.FoodPrescriptionTypeItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mFoodPrescriptionTypeId = 0
        mFoodItemId = 0
        mQuantity = New Decimal
        mCreateUserId = ""
        mCreateDate = Date.MinValue
        mModifyUserId = ""
        mModifyDate = Date.MinValue

    End Sub

    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
