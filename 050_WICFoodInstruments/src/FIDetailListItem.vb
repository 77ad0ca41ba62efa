' Holds one line of a food instrument's detail list: the serial number, the instrument id, a food
' item id, its quantity and a description. Construction runs InitObject, which loads the field
' mappings into FieldValues and then blanks every field.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.Validation
Imports WIC.FoodInstruments.Mapping


Public Class FIDetailListItem
    Inherits BusinessObject


#Region " class variables... exposed as public properties "
    Private mSerialNo As String
    ''' <summary>
    ''' The ids and the quantity are Decimal, not Integer, so they can carry fractional values.
    ''' </summary>
    Private mFoodInstrumentId As Decimal
    Private mItemQuantity As Decimal
    Private mFoodItemId As Decimal
    Private mDescription As String

#End Region

#Region " public properties "
    Public Property SerialNo() As String
        Get
            Return mSerialNo
        End Get
        Set(ByVal Value As String)
            mSerialNo = Value
        End Set
    End Property

    Public Property FoodInstrumentId() As Decimal
        Get
            Return mFoodInstrumentId
        End Get
        Set(ByVal Value As Decimal)
            mFoodInstrumentId = Value
        End Set
    End Property

    Public Property ItemQuantity() As Decimal
        Get
            Return mItemQuantity
        End Get
        Set(ByVal Value As Decimal)
            mItemQuantity = Value
        End Set
    End Property

    Public Property FoodItemId() As Decimal
        Get
            Return mFoodItemId
        End Get
        Set(ByVal Value As Decimal)
            mFoodItemId = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property

#End Region

#Region " public methods "
    Public Sub New()
        Call InitObject()
    End Sub

    ''' <summary>
    ''' The mappings must be loaded before the fields are reset, because FieldValues is built from
    ''' fieldMappings.
    ''' </summary>
    Protected Overrides Sub InitObject()
        fieldMappings = FIDetailListItemMapping.GetMappings
        FieldValues.Load(fieldMappings)

        mSerialNo = ""
        ' Assigning Nothing to a Decimal gives 0, so the numeric fields start at zero and the
        ' strings start empty.
        mFoodInstrumentId = Nothing
        mItemQuantity = Nothing
        mFoodItemId = Nothing
        mDescription = ""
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
