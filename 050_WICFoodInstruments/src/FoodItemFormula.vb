' Holds the formula details attached to one food item: its type, base, format, classification,
' source code and audit stamps. FoodItemId refers to the owning FoodItem, and
' FoodItemFormulas.GetFoodItemFormula finds a record by that field. The constructor is empty, so
' the mapping load and the defaults below take effect only once InitObject runs; before that, the
' string fields are Nothing.
Imports WIC.FoodInstruments.Mapping
Imports WIC.FoodInstruments.Enums

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

Public Class FoodItemFormula
    Inherits BusinessObject


#Region " Private Data Members "

    Private mFoodItemFormulaId As Int32
    Private mFoodItemId As Int32
    Private mFormulaType As String
    Private mFormulationBase As String
    Private mFormulationFormat As String
    Private mClassification As String
    Private mSourceCode As String
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime

#End Region

#Region " Public Properties "

    Public Property FoodItemFormulaId() As Int32
        Get
            Return mFoodItemFormulaId
        End Get
        Set(ByVal Value As Int32)
            mFoodItemFormulaId = Value
        End Set
    End Property

    Public Property FoodItemId() As Int32
        Get
            Return mFoodItemId
        End Get
        Set(ByVal Value As Int32)
            mFoodItemId = Value
        End Set
    End Property

    Public Property FormulaType() As String
        Get
            Return mFormulaType
        End Get
        Set(ByVal Value As String)
            mFormulaType = Value
        End Set
    End Property

    Public Property FormulationBase() As String
        Get
            Return mFormulationBase
        End Get
        Set(ByVal Value As String)
            mFormulationBase = Value
        End Set
    End Property

    Public Property FormulationFormat() As String
        Get
            Return mFormulationFormat
        End Get
        Set(ByVal Value As String)
            mFormulationFormat = Value
        End Set
    End Property

    Public Property Classification() As String
        Get
            Return mClassification
        End Get
        Set(ByVal Value As String)
            mClassification = Value
        End Set
    End Property

    Public Property SourceCode() As String
        Get
            Return mSourceCode
        End Get
        Set(ByVal Value As String)
            mSourceCode = Value
        End Set
    End Property


#End Region

#Region " Constructors "

    ''' <summary>
    ''' Leaves every field at its language default, unlike FoodItem, whose constructor calls
    ''' InitObject.
    ''' </summary>
    Public Sub New()
    End Sub

#End Region

#Region " Private Methods "
#End Region

#Region " Protected Methods "
    ''' <summary>
    ''' After InitObject, FormulationBase and FormulationFormat start as N while the other strings
    ''' start empty, so a fresh record is not blank in those two fields.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = FoodItemFormulaMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        ' Both ids start at 0 and must be set by the caller; nothing in this class assigns them.
        mFoodItemFormulaId = 0

        mFoodItemId = 0
        mFormulaType = ""
        mFormulationBase = "N"
        mFormulationFormat = "N"
        mClassification = ""
        mSourceCode = ""
        mCreateUserId = ""
        ' Nothing stores DateTime.MinValue in these dates.
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub
#End Region
#Region " Public Methods "
    Public Overrides Sub Verify()

    End Sub
#End Region
#Region " Reflection Seed "

    ''' <summary>
    ''' The audit properties sit in the Reflection Seed region but are ordinary read/write wrappers
    ''' like the ones above.
    ''' </summary>
    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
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

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property


#End Region
End Class
