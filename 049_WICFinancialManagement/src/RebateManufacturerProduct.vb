' Holds a supplier's product record: supplier and product ids, base food category, unit-of-measure
' code, description, UPC and audit fields, mapped through RebateManufacturerProductMapping. The
' constructor calls InitObject to load the mappings and reset each field. Verify clears
' BrokenRules and adds an error for a blank unit-of-measure code or description. Unlike the other
' Verify methods here it has no Try block, so an exception inside it reaches the caller instead of
' becoming a rule.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Rule
Imports WIC.Common

Public Class RebateManufacturerProduct
    Inherits BusinessObject

#Region "Constructors"
    ''' <summary> Constructor. </summary>
    Public Sub New()
        ' Init object
        InitObject()
    End Sub
#End Region

#Region "Properties"
    Private mSupplierId As Integer = 0
    Public Property SupplierId() As Integer
        Get
            Return mSupplierId
        End Get
        Set(ByVal value As Integer)
            mSupplierId = value
        End Set
    End Property

    Private mProductId As Integer = 0
    Public Property ProductId() As Integer
        Get
            Return mProductId
        End Get
        Set(ByVal value As Integer)
            mProductId = value
        End Set
    End Property

    ''' <summary>
    ''' BaseFoodCategoryId is a string, unlike the integer ids, and starts as an empty string.
    ''' </summary>
    Private mBaseFoodCategoryId As String = ""
    Public Property BaseFoodCategoryId() As String
        Get
            Return mBaseFoodCategoryId
        End Get
        Set(ByVal value As String)
            mBaseFoodCategoryId = value
        End Set
    End Property


    Private mUOMCode As String = ""
    Public Property UOMCode() As String
        Get
            Return mUOMCode
        End Get
        Set(ByVal value As String)
            mUOMCode = value
        End Set
    End Property

    Private mProductDescription As String = ""
    Public Property ProductDescription() As String
        Get
            Return mProductDescription
        End Get
        Set(ByVal value As String)
            mProductDescription = value
        End Set
    End Property

    ''' <summary>
    ''' UPC is stored as text and is not checked by Verify.
    ''' </summary>
    Private mUPC As String = ""
    Public Property UPC() As String
        Get
            Return mUPC
        End Get
        Set(ByVal value As String)
            mUPC = value
        End Set
    End Property

    Private mCreateUser As String = ""
    Public Property CreateUser() As String
        Get
            Return mCreateUser
        End Get
        Set(ByVal Value As String)
            mCreateUser = Value
        End Set
    End Property

    Private mCreateDate As DateTime = Nothing
    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
            mCreateDate = Value
        End Set
    End Property

    Private mModifyUser As String = ""
    Public Property ModifyUser() As String
        Get
            Return mModifyUser
        End Get
        Set(ByVal Value As String)
            mModifyUser = Value
        End Set
    End Property

    Private mModifyDate As DateTime = Nothing
    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property
#End Region

#Region "Methods"
    ''' <summary> Initializes all fields for a new object with default values </summary>
    Protected Overrides Sub InitObject()
        ' Set up the properties
        Me.FieldMappings = Mapping.RebateManufacturerProductMapping.GetMappings()
        ' Mappings are loaded before the fields are reset, and each reset matches the field's
        ' declaration.
        Me.FieldValues.Load(FieldMappings)

        mSupplierId = 0
        mProductId = 0
        mBaseFoodCategoryId = ""
        mUOMCode = ""
        mProductDescription = ""
        mUPC = ""
        mCreateUser = ""
        mCreateDate = Nothing
        mModifyUser = ""
        mModifyDate = Nothing
    End Sub


    ''' <summary> Verifies the business rules. </summary>
    Public Overrides Sub Verify()
        ' Clearing first means only the current values are reported.
        BrokenRules.Clear()

        ' Created outside any Try, so a failure here propagates out of Verify.
        Dim ResourceManager As New ResourceManager

        'Verify that "SupplierId" is not null.
        If SupplierId.Equals(System.DBNull.Value) Then
            Me.BrokenRules.Add(LevelTypeEnum.Error, ResourceManager.GetString(10032).Replace("{Control Label}", "Supplier Id"), "", "SupplierId")
        End If


        ' Trim makes a value made only of spaces count as empty; a Nothing value would throw
        ' NullReferenceException here, and nothing catches it.
        If Me.UOMCode.Trim() = String.Empty Then
            Me.BrokenRules.Add(LevelTypeEnum.Error, ResourceManager.GetString(10032).Replace("{Control Label}", "UOM Code"), "", "UOMCode")
        End If

        ' The description follows the same rule: empty or whitespace-only is an error.
        If Me.ProductDescription.Trim() = String.Empty Then
            Me.BrokenRules.Add(LevelTypeEnum.Error, ResourceManager.GetString(10032).Replace("{Control Label}", "Product Description"), "", "ProductDescription")
        End If

    End Sub
#End Region

End Class
