' Holds the consigned quantity of one inventory at one inventory location, with create and modify
' audit stamps. New calls the base constructor and then InitObject. InitObject binds
' InventoryConsignedMapping's field mappings and resets the ids and quantity to zero, the user ids
' to empty text and the dates to Date.MinValue.
Imports DRALENIA.BPDS
Imports RALRIVEL.Inventory.Mapping

Namespace WIC.Inventory
    Public Class InventoryConsigned
        Inherits BusinessObject

#Region "Member Variables"

        ''' <summary>
        ''' Together with InventoryLocationId, this links the quantity to an inventory and a
        ''' location by id only; no object references are held.
        ''' </summary>
        Private mInventoryId As Int32
        Private mInventoryLocationId As Int32
        ''' <summary>
        ''' Quantity accepts any Int32, including zero and negative values, with no check.
        ''' </summary>
        Private mQuantity As Int32
        ''' <summary>
        ''' Audit fields are plain stored values. Nothing here stamps them automatically when
        ''' Quantity or the ids change.
        ''' </summary>
        Private mCreateUserId As String
        Private mCreateDate As Date
        Private mModifyUserId As String
        Private mModifyDate As Date


#End Region

#Region "Properties"

        Public Property InventoryId() As Int32
            Get
                Return mInventoryId
            End Get
            Set(ByVal Value As Int32)
                mInventoryId = Value
            End Set
        End Property

        Public Property InventoryLocationId() As Int32
            Get
                Return mInventoryLocationId
            End Get
            Set(ByVal Value As Int32)
                mInventoryLocationId = Value
            End Set
        End Property

        Public Property Quantity() As Int32
            Get
                Return mQuantity
            End Get
            Set(ByVal Value As Int32)
                mQuantity = Value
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

#Region "Constructor"

        Public Sub New()
            MyBase.New()
            InitObject()

        End Sub

#End Region

#Region "Methods"


        ''' <summary>
        ''' FieldMappings must be set before FieldValues.Load is called with it.
        ''' </summary>
        Protected Overrides Sub InitObject()
            FieldMappings = InventoryConsignedMapping.GetMappings()
            FieldValues.Load(FieldMappings)
            mInventoryId = 0
            mInventoryLocationId = 0
            mQuantity = 0
            mCreateUserId = ""
            ' Date.MinValue is the unset date because a Date cannot be Nothing.
            mCreateDate = Date.MinValue
            mModifyUserId = ""
            mModifyDate = Date.MinValue

        End Sub

        Public Overrides Sub Verify()

        End Sub

#End Region

    End Class


End Namespace
