' A business object recording a pair of base food category ids, together with create and modify
' audit fields. InitObject loads its field mappings from InvalidBFCComboMapping into FieldValues
' and resets each field to an empty string or Date.MinValue. Verify is empty, so this object
' contributes no broken rules of its own.
Imports DRALENIA.BPDS
Imports WIC.FoodInstruments.Mapping

Public Class InvalidBFCCombo
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Private Variables"
    Private mBaseFoodCategoryId As String
    Private mOtherBaseFoodCategoryId As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
#End Region

#Region "Property Procedures"
    Public Property BaseFoodCategoryId() As String
        Get
            Return mBaseFoodCategoryId
        End Get
        Set(ByVal Value As String)
            mBaseFoodCategoryId = Value
        End Set
    End Property

    Public Property OtherBaseFoodCategoryId() As String
        Get
            Return mOtherBaseFoodCategoryId
        End Get
        Set(ByVal Value As String)
            mOtherBaseFoodCategoryId = Value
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
    ''' <summary>
    ''' Only calls the base constructor. Unlike ItemPurchaseSize's constructor, it does not call
    ''' InitObject directly.
    ''' </summary>
    Public Sub New()
        MyBase.new()
    End Sub

    Protected Overrides Sub InitObject()
        ' The mappings must be assigned before FieldValues.Load reads them, so these two lines
        ' must keep this order.
        Me.FieldMappings = InvalidBFCComboMapping.GetMappings()
        Me.FieldValues.Load(Me.FieldMappings)
        mBaseFoodCategoryId = ""
        mOtherBaseFoodCategoryId = ""
        mCreateUserId = ""
        ' Dates start at Date.MinValue rather than at the current time.
        mCreateDate = Date.MinValue
        mModifyUserId = ""
        mModifyDate = Date.MinValue
    End Sub
#End Region

#Region " Methods "
    ''' <summary>
    ''' An empty override that neither adds nor clears broken rules.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
