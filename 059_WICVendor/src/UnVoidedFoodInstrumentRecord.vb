' Defines a list-item business object and a collection typed to it. The item holds a state WIC
' identifier, a void reason and void date, and the last-modify user and date. InitObject loads
' field mappings from a separate mapping class into FieldValues, then resets all five backing
' fields to empty strings or Date.MinValue. The collection only adds a typed indexer over the base
' business-object collection.
Imports DRALENIA.BPDS

Public Class UnVoidedFoodInstrumentListItem
    Inherits BusinessObject

    Private mStateWicId As String
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    Private mVoidedReason As String
    Public Property VoidedReason() As String
        Get
            Return mVoidedReason
        End Get
        Set(ByVal Value As String)
            mVoidedReason = Value
        End Set
    End Property

    Private mVoidedDate As Date
    Public Property VoidedDate() As Date
        Get
            Return mVoidedDate
        End Get
        Set(ByVal Value As Date)
            mVoidedDate = Value
        End Set
    End Property

    Private mModifyUserId As String
    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property

    Private mModifyDate As Date
    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property


    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' FieldMappings must be assigned before FieldValues.Load because the load is given that same
    ''' property.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = WIC.Vendor.Mapping.UnVoidedFoodInstrumentListItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        mStateWicId = String.Empty
        mVoidedReason = String.Empty
        ' Date is a value type and cannot be Nothing, so Date.MinValue marks an unset void or
        ' modify date.
        mVoidedDate = Date.MinValue
        mModifyUserId = String.Empty
        mModifyDate = Date.MinValue
    End Sub

    Public Overrides Sub Verify()
    End Sub

End Class

Public Class UnVoidedFoodInstrumentListItems
    Inherits BusinessObjectCollection

    ''' <summary>
    ''' Shadows hides the base indexer so that reads come back typed. The CType throws
    ''' InvalidCastException for any element of another type stored through the base collection.
    ''' </summary>
    Public Shadows Default Property Item(ByVal index As Integer) As UnVoidedFoodInstrumentListItem
        Get
            Return CType(MyBase.Item(index), UnVoidedFoodInstrumentListItem)
        End Get
        Set(ByVal Value As UnVoidedFoodInstrumentListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
